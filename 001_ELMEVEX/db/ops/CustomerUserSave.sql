-- CustomerUserSave (FormCustomerUserMaster.Save): a new or edited customer user may not take the code or name of
-- another one. The answer must not start with a number: the form takes a numeric answer as the saved id.
select 'Error 50001: Same Name Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Customer_USER_MST
                where (User_Name = @User_Name or User_Code = @User_Code) and User_Id <> @User_Id::bigint)
