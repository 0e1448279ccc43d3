-- SuppilerReturnSave hook (FormMaterialReturn.Save, debit note): runs for the header (ELMEVEX_MaterialReturn_Header)
-- and each line. An edited note loses its stored lines first (their stock moves go, the bill lines' returned quantity
-- drops back). A line may not send back more than its purchase bill line still has.
delete from ELMEVEX_MaterialReturn_Detail
 where @TableName::text ilike 'ELMEVEX_MaterialReturn_Header' and lower(@OpType::text) in ('edit', 'delete') and Return_Id = @Return_Id::bigint;
select 'Return Qty Exceeds Purchase Qty'
 where @TableName::text ilike 'ELMEVEX_MaterialReturn_Detail'
   and exists (select 1 from Elmevex_PurchaseBill_Dtl where PurDtlId = @PurDtlId::bigint
               and @Return_Qty::numeric > coalesce(Quantity, 0) - coalesce(ReturnQty, 0));
