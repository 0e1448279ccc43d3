-- SalesOrderDelete (FormPurchaseOrder1): the order with its lines, unless challans or bills were made from it;
-- the form takes "" as done.
delete from ELMEVEX_SalesOrder_Dtl where Order_Id = @Order_Id::bigint
  and not exists (select 1 from ELMEVEX_SalesOrder_Dtl where Order_Id = @Order_Id::bigint and (Update_DC_Qty > 0 or Update_Inv_Qty > 0));
delete from ELMEVEX_SalesOrder_Hdr where Order_Id = @Order_Id::bigint
  and not exists (select 1 from ELMEVEX_SalesOrder_Dtl where Order_Id = @Order_Id::bigint);
select 'Error 50002: Delivery Challan / Invoice Raised For This Sales Order'
where exists (select 1 from ELMEVEX_SalesOrder_Hdr where Order_Id = @Order_Id::bigint);
