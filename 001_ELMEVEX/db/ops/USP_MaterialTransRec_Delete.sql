-- USP_MaterialTransRec_Delete (FormMaterialTransferReceipt): the receipt Mt_Return_Id of transfer Return_Id with its
-- lines; their stock moves go and the transfer's lines are to be received again (trigger goods_movement_stock). "" = done.
delete from ELMEVEX_MaterialTransfer_Detail where Mt_Return_Id = @Mt_Return_Id::bigint
   and exists (select 1 from ELMEVEX_MaterialTransfer_Header where Mt_Return_Id = @Mt_Return_Id::bigint and MTR_No = @Return_Id::bigint);
delete from ELMEVEX_MaterialTransfer_Header where Mt_Return_Id = @Mt_Return_Id::bigint and MTR_No = @Return_Id::bigint;
select '';
