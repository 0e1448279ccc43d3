-- DeliveryChellanDelete (FormDeliveryChellan): the challan with its lines and their stock moves; the form takes "" as done.
delete from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id = @DeliveryChellanId::bigint;
delete from ELMEVEX_Delivery_Chellan_Header where Delivery_Chellan_Id = @DeliveryChellanId::bigint;
select ''
