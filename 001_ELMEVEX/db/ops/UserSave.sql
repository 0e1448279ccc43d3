-- UserSave (FormUserMaster.Save): a new or edited user may not take the name or code of another user.
-- The answer must not start with a number: the form takes a numeric answer as the saved id.
select 'Error 50001: Same Name Already Exists'
 where lower(@TableName::text) = 'elmevex_user_mst' and lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_User_Mst
                where (User_Name = @User_Name or User_Code = @User_Code) and User_Id <> @User_Id::bigint)
