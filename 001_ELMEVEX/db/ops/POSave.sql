-- POSave hook (FormPurchaseOrder): an edited order sends all its lines again, so the ones stored before are
-- dropped when its header comes; an order that goods were received against or a bill was made from is no longer
-- changed. The number of a new one: see the trigger ELMEVEX_PO_No.
select 'Error 50002: Item Receipt / Purchase Bill Raised For This Purchase Order'
where lower(@TableName::text) = 'elmevex_po_header' and lower(@OpType::text) = 'edit'
  and exists (select 1 from ELMEVEX_PO_Detail where PO_Id = @PO_Id::bigint and (Update_Receipt_Quantity > 0 or BilledQty > 0));
delete from ELMEVEX_PO_Detail
where lower(@TableName::text) = 'elmevex_po_header' and lower(@OpType::text) = 'edit' and PO_Id = @PO_Id::bigint;
