-- SalesEinvoicesave hook (SalesEwayGenerateReport, E-Invoice Generate): the portal's answer for a document
-- (TBL_SALES_E_Invoice_E_WAY, SalesBillId within InvType) replaces the one stored before (the insert trigger marks it
-- e-invoiced); a credit note's own mark is set here.
delete from TBL_SALES_E_Invoice_E_WAY
 where SalesBillId = @SalesBillId::bigint and InvType = coalesce(nullif(@InvType::citext, ''), 'INV');
update tbl_Item_return_customer_header set CN_Einvoice_Staus = 'Y'
 where @InvType::citext = 'CRN' and coalesce(@Irn::citext, '') <> '' and @Optype::citext = 'Success' and Return_id = @SalesBillId::bigint
