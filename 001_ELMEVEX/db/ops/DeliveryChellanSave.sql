-- DeliveryChellanSave hook (FormDeliveryChellan.Save): runs for the header (ELMEVEX_Delivery_Chellan_Header) and each
-- line. An edited challan sends all its lines again: the stored ones go first (their stock moves with them). The number
-- of a new one: trigger delivery_challan_no.
delete from ELMEVEX_Delivery_Chellan_Detail
 where @TableName::text ilike 'ELMEVEX_Delivery_Chellan_Header' and lower(@OpType::text) = 'edit' and Delivery_Chellan_Id = @Delivery_Chellan_Id::bigint;
select ''
