-- The e-way transport details of a sales bill (FormUdateBEwayBillDetails.GridEwaybilldtls).
select coalesce(TransMode, '') as TransMode, coalesce(VehType, '') as VehType, coalesce(TransDocNo, '') as TransDocNo,
       coalesce(VehNo, '') as VehNo, coalesce(to_char(TransDocDt, 'YYYY-MM-DD'), '') as TransDocDt
  from EwbDtls where Sales_Bill_Id = @Sales_Bill_Id::bigint
