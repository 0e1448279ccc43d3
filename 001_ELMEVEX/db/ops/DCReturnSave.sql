-- DCReturnSave hook (FormDeliveryReturnReceipt.Save): runs for the header (ELMEVEX_DCReturn_Header) and each line. An
-- edited or deleted return loses its stored lines first (their stock moves go, and the note's ReturnQty drops back).
-- A line may not take back more than the note's line still has out, unbilled and not yet returned.
delete from ELMEVEX_DCReturn_Detail
 where @TableName::text ilike 'ELMEVEX_DCReturn_Header' and lower(@OpType::text) in ('edit', 'delete') and DCReturn_Id = @DCReturn_Id::bigint;
select 'Return Qty Exceeds DN Qty'
 where @TableName::text ilike 'ELMEVEX_DCReturn_Detail'
   and exists (select 1 from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Detail_Id = @Delivery_Chellan_Detail_Id::bigint
               and @Receive_Qty::numeric > Quantity - coalesce(SaleQty, 0) - coalesce(ReturnQty, 0));
