-- SalesBillCancellation (FormSalesBillCancellation.Save): sets the bill's Cancellation flag ("Y" cancels it; the
-- reports, GST returns and helps skip such bills) and gives its goods, and the quantities of the sales order lines it was
-- made from (sales_bill_order_qty), back, as its delete does. The form takes an empty answer as done.
update ELMEVEX_SalesOrder_Dtl as SD set Update_Inv_Qty = SD.Update_Inv_Qty - B.Qty
  from (select OD.Order_Dtl_ID, sum(coalesce(D.Pri_Qty, 0)) as Qty
          from ELMEVEX_Sales_Bill_Detail as D inner join ELMEVEX_Sales_Bill_Header as H on H.Sales_Bill_Id = D.Sales_Bill_Id
               inner join ELMEVEX_SalesOrder_Dtl as OD on OD.Order_Dtl_ID in (D.Order_Dtl_ID, D.SO_Dtl_Id)
         where H.Sales_Bill_Id = @SalesBillId::bigint and isnull(H.Cancellation, 'N') <> 'Y' and @InvoiceCancellation::text = 'Y'
         group by OD.Order_Dtl_ID) as B
 where SD.Order_Dtl_ID = B.Order_Dtl_ID;
update ELMEVEX_Sales_Bill_Header set Cancellation = @InvoiceCancellation where Sales_Bill_Id = @SalesBillId::bigint;
delete from ELMEVEX_Inventory where TransType = 3 and TransId = @SalesBillId::bigint and @InvoiceCancellation::text = 'Y';
select ''
