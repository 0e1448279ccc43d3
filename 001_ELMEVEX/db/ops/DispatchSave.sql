-- DispatchSave hook (FormDispatchAdvice.Save): runs for the header (ELMEVEX_DISPATCH_ADC_HDR) and each line. An edited
-- or deleted dispatch loses its stored lines first (their notes are open for dispatch again, trigger dispatch_notify_mark).
-- A note already dispatched may not go again.
delete from ELMEVEX_DISPATCH_ADC_DTL
 where @TableName::text ilike 'ELMEVEX_DISPATCH_ADC_HDR' and lower(@OpType::text) in ('edit', 'delete') and Dispatch_Id = @Dispatch_Id::bigint;
select 'DN Already Dispatched : ' || Delivery_Chellan_No
  from ELMEVEX_Delivery_Chellan_Header
 where @TableName::text ilike 'ELMEVEX_DISPATCH_ADC_DTL' and Delivery_Chellan_Id = @DC_Id::bigint and Dispatch = 'Y';
