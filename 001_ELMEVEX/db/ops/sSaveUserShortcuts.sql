-- sSaveUserShortcuts (frmUserShortcuts.SaveUserDetails): the menu tree is sent whole as table tblUserRights, one row
-- per menu numbered from SlNo 1; the first row replaces the user's shortcuts of that product. Each row goes into
-- tblUserShortcuts here; the mark keeps it out of tblUserRights (trigger ELMEVEX_UserRights_Shortcuts).
delete from tblUserShortcuts where @SlNo::integer = 1 and UserId = @UserId::bigint and Product = @Product::citext;
insert into tblUserShortcuts (UserId, MenuName, Enable, Visible, New, Edit, Del, Search, Cancel, SlNo, Print, Save, Product,
    DisplayName, Parent, ModifyId)
values (@UserId::bigint, @MenuName, @Enable, @Visible, @New, @Edit, @Del, @Search, @Cancel, @SlNo::integer, @Print, @Save,
    @Product, @DisplayName, @Parent, nullif(@ModifyId::text, '')::bigint);
select case when set_config('elmevex.save_to', 'shortcuts', true) = '' then 'not marked' end;
