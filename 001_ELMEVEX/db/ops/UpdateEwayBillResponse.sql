-- UpdateEwayBillResponse hook (FormUpdateEwaybillResponse): an e-way bill number belongs to one document; the row then
-- merges into the document's stored answer (TBL_SALES_E_Invoice_E_WAY, SalesBillId within InvType).
select 'Eway Bill No ' || @EwbNo::text || ' is already stored for another bill'
 where exists (select 1 from TBL_SALES_E_Invoice_E_WAY where EwbNo = @EwbNo::citext
                  and not (SalesBillId = @SalesBillId::bigint and InvType = coalesce(nullif(@InvType::citext, ''), 'INV')))
