-- sGetUserRights(UserID, Product): the menu rights of the user, columns in the order the client reads
-- them by position (Authentication.Filter, MdiMain.AuthenticateToolbars).
select UserId, MenuName, Enable, Visible, New, Edit, Del, Search, Cancel, SlNo, Print, Save, Product, DisplayName, ModifyId
from tblUserRights
where UserId = @UserID::bigint and Product = @Product::citext
order by SlNo;
