-- The e-way bill request of one document (SalesEwayGenerateoldReport.Button5_Click): @Type INV = sales bill, DC = delivery
-- challan; table 0 its header (seller = the company, buyer = the customer, values and transport), table 1 its lines.
-- Transport: the bill's or challan's e-way details (EwbDtls / DCEwbDtls); TransMode 0 = part A only (transporter id).
with D as (
    select 'INV'::text as T, 'INV'::text as docType, H.Sales_Bill_Id as Id, coalesce(H.Prefix, '') || H.Sales_Bill_No as docNo,
           H.Sales_Bill_Date as docDate, H.Company_Id, H.Customer_Id, coalesce(H.Total_Amount, 0) - coalesce(H.Discount_Amount, 0) as Taxable,
           coalesce(H.VAT_Amount, 0) as Cgst, coalesce(H.SGSTAmt, 0) as Sgst, coalesce(H.IGSTAmt, 0) as Igst, coalesce(H.Net_Amount, 0) as Net,
           E.TransId, E.TransMode, E.Distance, E.TransDocNo, E.TransDocDt, E.VehNo
      from ELMEVEX_Sales_Bill_Header as H left join EwbDtls as E on E.Sales_Bill_Id = H.Sales_Bill_Id
     where @Type::text <> 'DC' and H.Sales_Bill_Id = @Sales_Bill_Id::bigint
    union all
    select 'DC', 'CHL', H.Delivery_Chellan_Id, coalesce(H.Prefix, '') || H.Delivery_Chellan_No, H.Delivery_Chellan_Date, H.Company_Id,
           H.Customer_Id, coalesce(H.Total_Amount, 0), 0, 0, 0, coalesce(H.Total_Amount, 0),
           E.TransId, E.TransMode, E.Distance, E.TransDocNo, E.TransDocDt, E.VehNo
      from ELMEVEX_Delivery_Chellan_Header as H left join DCEwbDtls as E on E.Delivery_Chellan_Id = H.Delivery_Chellan_Id
     where @Type::text = 'DC' and H.Delivery_Chellan_Id = @Sales_Bill_Id::bigint)
select coalesce(D.TransMode, '0') as TransMode, coalesce(D.Distance, 0) as transDistance,
       coalesce(to_char(D.TransDocDt, 'DD/MM/YYYY'), '') as transDocDate,
       case when D.T = 'DC' then '4' else '1' end as subSupplyType, case when D.T = 'DC' then 'Job Work' else 'Supply' end as subSupplyDesc,
       D.docType, D.docNo, to_char(D.docDate, 'DD/MM/YYYY') as docDate,
       coalesce(C.TNGST, '') as fromGstin, C.Company_Name as fromTrdName, coalesce(C.Address1, '') as fromAddr1, coalesce(C.Address2, '') as fromAddr2,
       coalesce(C.City, '') as fromPlace, coalesce(C.Zip_Code, '0') as fromPincode, coalesce(C.StateCode, '0') as actFromStateCode,
       coalesce(C.StateCode, '0') as fromStateCode,
       coalesce(nullif(CM.GSTNo, ''), 'URP') as toGstin, CM.Customer_Name as toTrdName, coalesce(CM.Address1, '') as toAddr1,
       coalesce(CM.Address2, '') as toAddr2, coalesce(CM.City, '') as toPlace, coalesce(CM.Zip_Code, '0') as toPincode,
       coalesce(CM.StateCode, '0') as actToStateCode, coalesce(CM.StateCode, '0') as toStateCode,
       '1' as transactionType, '0' as otherValue, D.Taxable as totalValue, D.Cgst as cgstValue, D.Sgst as sgstValue, D.Igst as igstValue,
       0 as cessValue, 0 as cessNonAdvolValue, D.Net as totInvValue, coalesce(D.TransId, '') as transporterId,
       coalesce(D.VehNo, '') as vehicleNo, coalesce(D.TransDocNo, '') as transDocNo
  from D left join ELMEVEX_COMPANY_MST as C on C.Company_Id = D.Company_Id left join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = D.Customer_Id;

select P.Product_Details_Description as productName, coalesce(L.OtherDesc, P.Product_Details_Description) as productDesc,
       coalesce(P.PHSNCode, '0') as HsnCode, L.Quantity, coalesce(U.UOM_Description, '') as UOM_Description,
       L.cgstRate, L.sgstRate, L.igstRate, 0 as CessRate, 0 as cessNonAdvol, L.taxableAmount
  from (select Product_Details_Id, UOM_Id, OtherDesc, Quantity, coalesce(VAT_Percentage, 0) as cgstRate, coalesce(SGSTPer, 0) as sgstRate,
               coalesce(IGSTPer, 0) as igstRate, coalesce(Amount, 0) as taxableAmount, Sales_Bill_Detail_Id as LineId
          from ELMEVEX_Sales_Bill_Detail where @Type::text <> 'DC' and Sales_Bill_Id = @Sales_Bill_Id::bigint
        union all
        select Product_Details_Id, UOM_Id, OtherDesc, Quantity, 0, 0, 0, coalesce(Amount, 0), Delivery_Chellan_Detail_Id
          from ELMEVEX_Delivery_Chellan_Detail where @Type::text = 'DC' and Delivery_Chellan_Id = @Sales_Bill_Id::bigint) as L
  left join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = L.Product_Details_Id
  left join ELMEVEX_UOM_MST as U on U.UOM_Id = L.UOM_Id
 order by L.LineId
