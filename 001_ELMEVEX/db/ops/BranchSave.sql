-- BranchSave hook (FormBranchMaster.Save): a customer's branch name may be used once for that customer.
-- The answer must not start with a number (the form takes Val(answer) <> 0 as the saved id); it shows 50001 as a duplicate.
select 'Error 50001: Same Branch Already Exists'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_BRANCH_MST where Customer_Id = @Customer_Id::bigint and Branch_Name = @Branch_Name::citext
                  and Branch_Id <> @Branch_Id::bigint);
