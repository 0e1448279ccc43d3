-- DepartmentSave (FormDepartmentMaster.Save): a new or edited department may not take the name of another one.
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Department Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Department_MST where DEPARTMENT_Description = @DEPARTMENT_Description and DEPARTMENT_Id <> @DEPARTMENT_Id)
