-- DeliveryChellanCancellation (FormDeliveryChellanCancellation.Save): sets the challan's Cancellation flag ("Y" cancels
-- it: the sales bill's DC help skips it) and gives its goods back to stock. The form takes an empty answer as done.
update ELMEVEX_Delivery_Chellan_Header set Cancellation = @DCCancellation where Delivery_Chellan_Id = @DeliveryChellanId::bigint;
delete from ELMEVEX_Inventory where TransType = 2 and TransId = @DeliveryChellanId::bigint and @DCCancellation::text = 'Y';
select ''
