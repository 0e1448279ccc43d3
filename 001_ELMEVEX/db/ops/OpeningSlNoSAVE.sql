-- OpeningSlNoSAVE (OpeningSerialNo.Save): a serial number is given once per product (the serials of the stock;
-- a sales bill's rows, with its Sales_Bill_Id, are the serials it sold).
select 'Error 50001: Serial No Already Exists For This Product'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from TblSerialNoHdr
                where coalesce(Sales_Bill_Id, 0) = 0 and SerialId <> coalesce(nullif(@SerialId::text, ''), '0')::bigint
                  and ProductId = @ProductId::bigint and SerialNo = @SerialNo::citext)
