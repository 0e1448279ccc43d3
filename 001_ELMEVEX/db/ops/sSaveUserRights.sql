-- sSaveUserRights (frmUserRights.SaveUserDetails): the tree is sent whole, one row per menu numbered from SlNo 1,
-- so the first row replaces the user's rights of that product.
delete from tblUserRights
 where @SlNo::integer = 1 and UserId = @UserId::bigint and Product = @Product::citext
