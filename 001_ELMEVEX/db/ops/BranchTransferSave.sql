-- BranchTransferSave hook (FormMaterialTransfer.Save): runs for the header (ELMEVEX_BrachReturn_Header) and each line.
-- An edited or deleted transfer loses its stored lines (and their stock moves) first; one that a transfer receipt
-- took in is no longer changed. The number of a new one: trigger goods_movement_no.
select 'Error 50002: Item Transfer Received Can''t Edit or Delete'
 where @TableName::text ilike 'ELMEVEX_BrachReturn_Header' and lower(@OpType::text) in ('edit', 'delete')
   and exists (select 1 from ELMEVEX_BrachReturn_Detail where Return_Id = @Return_Id::bigint and ReceiptQty > 0);
delete from ELMEVEX_BrachReturn_Detail
 where @TableName::text ilike 'ELMEVEX_BrachReturn_Header' and lower(@OpType::text) in ('edit', 'delete') and Return_Id = @Return_Id::bigint;
