-- SalesBillCancellation (FormSalesBillCancellation.Save): sets the bill's Cancellation flag ("Y" cancels it; the
-- reports, GST returns and helps skip such bills) and gives its goods back to stock, as its delete does. The form takes
-- an empty answer as done.
update ELMEVEX_Sales_Bill_Header set Cancellation = @InvoiceCancellation where Sales_Bill_Id = @SalesBillId::bigint;
delete from ELMEVEX_Inventory where TransType = 3 and TransId = @SalesBillId::bigint and @InvoiceCancellation::text = 'Y';
select ''
