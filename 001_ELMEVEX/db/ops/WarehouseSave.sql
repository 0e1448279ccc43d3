-- WarehouseSave (FormWarehouseMaster.Save): a new or edited warehouse may not take the name of another one.
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Warehouse Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name = @Warehouse_Name and Warehouse_Id <> @Warehouse_Id)
