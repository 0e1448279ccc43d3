-- Delivary_Notify_Save hook (FormDeliveryNotification.Save): runs for the header (ELMEVEX_DELIVERY_NFY_HEADER) and
-- each line. An edited or deleted notification loses its stored lines first (their dispatch lines are open again,
-- trigger dispatch_notify_mark). A dispatch line already reported delivered may not be reported again.
delete from ELMEVEX_DELIVERY_NFY_DETAIL
 where @TableName::text ilike 'ELMEVEX_DELIVERY_NFY_HEADER' and lower(@OpType::text) in ('edit', 'delete') and Dc_Nfy_Id = @Dc_Nfy_Id::bigint;
select 'DN Already Notified : ' || DC_No
  from ELMEVEX_DISPATCH_ADC_DTL
 where @TableName::text ilike 'ELMEVEX_DELIVERY_NFY_DETAIL' and Dispatch_Dtl_Id = @Dispatch_Dtl_Id::bigint and DC_NFY_ID <> 0;
