-- SalesBillCancellation (FormSalesBillCancellation.Save): sets the bill's Cancellation flag ("Y" cancels it; the
-- reports, GST returns and helps skip such bills). The form takes an empty answer as done.
update ELMEVEX_Sales_Bill_Header set Cancellation = @InvoiceCancellation where Sales_Bill_Id = @SalesBillId::bigint;
select ''
