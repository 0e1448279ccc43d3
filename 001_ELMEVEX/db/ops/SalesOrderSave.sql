-- SalesOrderSave hook (FormPurchaseOrder1): an edited order sends all its lines again, so the ones stored before are
-- dropped when its header comes; an order that challans or bills were made from is no longer changed. The number of
-- a new one: see the trigger ELMEVEX_SalesOrder_No.
delete from ELMEVEX_SalesOrder_Dtl
where lower(@TableName::text) = 'elmevex_salesorder_hdr' and lower(@OpType::text) = 'edit' and Order_Id = @Order_Id::bigint
  and not exists (select 1 from ELMEVEX_SalesOrder_Dtl where Order_Id = @Order_Id::bigint and (Update_DC_Qty > 0 or Update_Inv_Qty > 0));
select 'Error 50002: Delivery Challan / Invoice Raised For This Sales Order'
where lower(@TableName::text) = 'elmevex_salesorder_hdr' and lower(@OpType::text) = 'edit'
  and exists (select 1 from ELMEVEX_SalesOrder_Dtl where Order_Id = @Order_Id::bigint and (Update_DC_Qty > 0 or Update_Inv_Qty > 0));
