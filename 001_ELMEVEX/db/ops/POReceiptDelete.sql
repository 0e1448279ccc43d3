-- POReceiptDelete (FormPurchaseReceipt): the receipt with its lines and their stock moves, unless a purchase bill
-- was made from it; the form takes "" as done.
delete from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Id = @PO_Receipt_Id::bigint
   and not exists (select 1 from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Id = @PO_Receipt_Id::bigint and IRUpdatedQty > 0);
delete from ELMEVEX_PURCHASE_RECEIPT_HEADER where PO_Receipt_Id = @PO_Receipt_Id::bigint
   and not exists (select 1 from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Id = @PO_Receipt_Id::bigint);
select 'Error 50002: Purchase Bill Raised Can''t Edit or Delete'
 where exists (select 1 from ELMEVEX_PURCHASE_RECEIPT_HEADER where PO_Receipt_Id = @PO_Receipt_Id::bigint);
