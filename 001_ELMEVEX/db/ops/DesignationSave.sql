-- DesignationSave (FormDesignationMaster.Save): a new or edited designation may not take the name of another one.
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Designation Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Designation_MST where Designation_Description = @Designation_Description and Designation_Id <> @Designation_Id)
