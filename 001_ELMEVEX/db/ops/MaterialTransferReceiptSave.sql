-- MaterialTransferReceiptSave hook (FormMaterialTransferReceipt.Save): runs for the header
-- (ELMEVEX_MaterialTransfer_Header) and each line. An edited or deleted receipt loses its stored lines first (their
-- stock moves go, and the transfer's ReceiptQty drops back). A line may not take in more than is still to come.
delete from ELMEVEX_MaterialTransfer_Detail
 where @TableName::text ilike 'ELMEVEX_MaterialTransfer_Header' and lower(@OpType::text) in ('edit', 'delete') and Mt_Return_Id = @Mt_Return_Id::bigint;
select 'Receipt Qty Exceeds Transfer Qty'
 where @TableName::text ilike 'ELMEVEX_MaterialTransfer_Detail'
   and exists (select 1 from ELMEVEX_BrachReturn_Detail where Return_Dtl_Id = @Return_Dtl_Id::bigint
               and @Receive_Qty::numeric > Transfer_Qty - coalesce(ReceiptQty, 0));
