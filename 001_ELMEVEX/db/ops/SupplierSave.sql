-- SupplierSave (FormSupplierMaster.Save): a new or edited supplier may not take the name of another supplier
-- of the same company. The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Name Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_SUPPLIER_MST where Supplier_Name = @Supplier_Name and Company_Id = @Company_Id and Supplier_Id <> @Supplier_Id)
