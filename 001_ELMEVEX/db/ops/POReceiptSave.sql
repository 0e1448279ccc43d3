-- POReceiptSave hook (FormPurchaseReceipt.Save): runs for the header (ELMEVEX_PURCHASE_RECEIPT_HEADER) and each line.
-- An edited receipt sends all its lines again: the stored ones go first (their stock moves with them); a receipt that
-- a purchase bill was made from is no longer changed. The number of a new one: trigger goods_movement_no.
delete from ELMEVEX_PURCHASE_RECEIPT_DETAIL
 where @TableName::text ilike 'ELMEVEX_PURCHASE_RECEIPT_HEADER' and lower(@OpType::text) = 'edit' and PO_Receipt_Id = @PO_Receipt_Id::bigint
   and not exists (select 1 from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Id = @PO_Receipt_Id::bigint and IRUpdatedQty > 0);
select 'Error 50002: Purchase Bill Raised Can''t Edit or Delete'
 where @TableName::text ilike 'ELMEVEX_PURCHASE_RECEIPT_HEADER' and lower(@OpType::text) = 'edit'
   and exists (select 1 from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Id = @PO_Receipt_Id::bigint and IRUpdatedQty > 0);
