-- Update Ewaybill Details (FormEwayBillDetails): a sales bill's e-way transport details (EwbDtls, which the e-way help and
-- the e-way bill request read); @TransDocDt yyyymmdd. Answers the bill's id, or no row when there is no such bill.
insert into EwbDtls (Sales_Bill_Id, TransId, TransName, TransMode, Distance, TransDocNo, TransDocDt, VehNo, VehType)
select Sales_Bill_Id, @TransId, @TransName, @TransMode, @Distance::numeric, @TransDocNo, convert_datetime(@TransDocDt::text, 112), @VehNo, @VehType
  from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = @Sales_Bill_Id::bigint
    on conflict (Sales_Bill_Id) do update set TransId = excluded.TransId, TransName = excluded.TransName, TransMode = excluded.TransMode,
       Distance = excluded.Distance, TransDocNo = excluded.TransDocNo, TransDocDt = excluded.TransDocDt, VehNo = excluded.VehNo,
       VehType = excluded.VehType
returning Sales_Bill_Id
