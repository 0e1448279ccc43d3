-- CompanySave (FormCompanyMaster.Save): a new or edited company may not take the name of another one, and a
-- company that still has branches is not deleted (as a foreign key would refuse it).
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Company Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_COMPANY_MST where Company_Name = @Company_Name and Company_Id <> @Company_Id)
union all
select 'Error 50547: The company has branches'
 where lower(@OpType) = 'delete' and exists (select 1 from ELMEVEX_COMPANY_BRANCH where Company_Id = @Company_Id)
