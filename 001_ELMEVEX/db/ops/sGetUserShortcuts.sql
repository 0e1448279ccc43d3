-- sGetUserShortcuts(UserID, Product): the shortcut rows of the user, in the order of their save payload.
select UserId, MenuName, Enable, Visible, New, Edit, Del, Search, Cancel, SlNo, Print, Save, Product, DisplayName, Parent,
    ModifyId
from tblUserShortcuts
where UserId = @UserID::bigint and Product = @Product::citext
order by SlNo;
