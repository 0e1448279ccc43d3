-- CompanyBranchSave (FormCompanyBranchMaster.Save): a new or edited branch may not take the name of another
-- branch of its company, and a branch that logins or parameters refer to is not deleted (as a foreign key would refuse it).
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Branch Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_COMPANY_BRANCH
               where Company_Id = @Company_Id and Branch_Name = @Branch_Name and Branch_Id <> @Branch_Id)
union all
select 'Error 50547: The branch is in use'
 where lower(@OpType) = 'delete'
   and (exists (select 1 from TblLoginOut where BranchId = @Branch_Id)
        or exists (select 1 from ELMEVEX_PARAMETERS_MST where Branch_ID = @Branch_Id))
