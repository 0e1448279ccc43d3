-- DCReturnDelete (FormDeliveryReturnReceipt): the return DCReturn_Id with its lines; their stock moves go and the
-- note's lines count them out again (trigger delivery_challan_return_stock). "" = done.
delete from ELMEVEX_DCReturn_Detail where DCReturn_Id = @DCReturn_Id::bigint;
delete from ELMEVEX_DCReturn_Header where DCReturn_Id = @DCReturn_Id::bigint;
select '';
