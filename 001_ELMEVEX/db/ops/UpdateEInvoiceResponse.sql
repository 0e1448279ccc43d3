-- UpdateEInvoiceResponse hook (FormUpdateEInvoiceResponse, Save): the IRN and acknowledgement entered for a bill replace
-- the answer stored for it before (the insert trigger marks the bill e-invoiced). An IRN stored for another document
-- is refused.
select 'This IRN is already stored for another bill' where exists (select 1 from TBL_SALES_E_Invoice_E_WAY
 where Irn = @Irn::citext and not (SalesBillId = @SalesBillId::bigint and InvType = coalesce(nullif(@InvType::citext, ''), 'INV')));
delete from TBL_SALES_E_Invoice_E_WAY
 where SalesBillId = @SalesBillId::bigint and InvType = coalesce(nullif(@InvType::citext, ''), 'INV')
