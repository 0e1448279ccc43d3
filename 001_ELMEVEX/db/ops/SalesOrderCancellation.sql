-- SalesOrderCancellation (FormSalesOrderCancellation): closes (SOCancellation 'Y') or reopens ('N') one sales order,
-- with the date and user; answers "" when done.
update ELMEVEX_SalesOrder_Hdr set SOCancellation = @SOCancellation::citext, ClosedDate = @ClosedDate::timestamp,
    ClosedBy = @ClosedBy::bigint
where Order_Id = @Sales_Order_Id::bigint;
select 'Sales Order Not Found' where not exists (select 1 from ELMEVEX_SalesOrder_Hdr where Order_Id = @Sales_Order_Id::bigint);
