-- SALES_E_INVOICE_DETAILS @Sales_Bill_Id (SalesEwayGenerateReport, E-Invoice Generate): a sales bill as the e-invoice
-- request's sections, one result set each, in the order the screen reads them: 0 TranDtls, 1 DocDtls, 2 SellerDtls,
-- 3 BuyerDtls, 4 DispDtls, 5 ShipDtls (TrdNm '' = none), 6 EwbDtls (the bill's transport details, table EwbDtls;
-- Amount 'N' = no e-way bill: no distance),
-- 7 ItemList, 8 ValDtls. Line taxes: CGST VAT_Percentage, SGST SGSTPer, IGST IGSTPer of the line's Amount (its taxable value).
select 'GST'::text as TaxSch, 'B2B'::text as SupTyp, 'N'::text as RegRev
  from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = @Sales_Bill_Id::bigint;
select 'INV'::text as Typ, coalesce(H.Prefix, '') || H.Sales_Bill_No as No, to_char(H.Sales_Bill_Date, 'DD/MM/YYYY') as Dt
  from ELMEVEX_Sales_Bill_Header H where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select coalesce(C.TNGST, '') as Gstin, coalesce(C.Company_Name, '') as LglNm, coalesce(C.Company_Name, '') as TrdNm,
       coalesce(C.StateCode, '') as Pos, coalesce(C.Address1, '') as Addr1, coalesce(C.Address2, '') as Addr2,
       coalesce(C.City, '') as Loc, coalesce(C.Zip_Code, '') as Pin, coalesce(C.Phone, '') as Ph,
       coalesce(C.StateCode, '') as StCd, coalesce(C.EmailId, '') as Em
  from ELMEVEX_Sales_Bill_Header H join ELMEVEX_COMPANY_MST C on C.Company_Id = H.Company_Id
 where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select coalesce(M.GSTNo, '') as Gstin, coalesce(M.Customer_Name, '') as LglNm, coalesce(M.Customer_Name, '') as TrdNm,
       coalesce(nullif(H.StateCode, ''), M.StateCode, '') as Pos, coalesce(M.Address1, '') as Addr1,
       coalesce(M.Address2, '') as Addr2, coalesce(M.City, '') as Loc, coalesce(M.Zip_Code, '') as Pin,
       coalesce(M.Phone, '') as Ph, coalesce(M.StateCode, '') as StCd, coalesce(M.EmailId, '') as Em
  from ELMEVEX_Sales_Bill_Header H join ELMEVEX_CUSTOMER_MST M on M.Customer_Id = H.Customer_Id
 where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select coalesce(C.Company_Name, '') as Nm, coalesce(C.Address1, '') as Addr1, coalesce(C.Address2, '') as Addr2,
       coalesce(C.City, '') as Loc, coalesce(C.Zip_Code, '') as Pin, coalesce(C.StateCode, '') as StCd
  from ELMEVEX_Sales_Bill_Header H join ELMEVEX_COMPANY_MST C on C.Company_Id = H.Company_Id
 where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select coalesce(S.GSTNo, '') as Gstin, coalesce(S.Customer_Name, '') as LglNm, coalesce(S.Customer_Name, '') as TrdNm,
       coalesce(S.Address1, '') as Addr1, coalesce(S.Address2, '') as Addr2, coalesce(S.City, '') as Loc,
       coalesce(S.Zip_Code, '') as Pin, coalesce(S.StateCode, '') as StCd
  from ELMEVEX_Sales_Bill_Header H
  left join ELMEVEX_CUSTOMER_MST S on S.Customer_Id = H.Consignee_Id and H.Consignee_Id <> H.Customer_Id
 where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select case when coalesce(W.Distance, 0) > 0 then 'Y' else 'N' end as Amount, coalesce(W.TransMode, '') as TransMode,
       coalesce(W.TransId, '') as TransId, coalesce(W.Distance, 0)::integer::text as Distance,
       coalesce(W.TransDocNo, '') as TransDocNo, coalesce(to_char(W.TransDocDt, 'DD/MM/YYYY'), '') as TransDocDt,
       coalesce(W.VehNo, '') as VehNo, coalesce(W.VehType, '') as VehType
  from ELMEVEX_Sales_Bill_Header H left join EwbDtls W on W.Sales_Bill_Id = H.Sales_Bill_Id
 where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select row_number() over (order by D.Sales_Bill_Detail_Id)::text as SlNo, coalesce(P.ItemCode, '') as PrdSlNo,
       coalesce(nullif(D.OtherDesc, ''), P.Product_Details_Description, '') as PrdDesc,
       case when coalesce(P.ServiceType, '') in ('Y', 'S', 'Service') then 'Y' else 'N' end as IsServc,
       coalesce(P.PHSNCode, '') as HsnCd, round(coalesce(D.Act_Qty, D.Quantity, 0), 3) as Qty, 0 as FreeQty,
       coalesce(nullif(U.UQC, ''), 'NOS') as Unit, round(coalesce(D.Act_Rate, D.Rate, 0), 2) as UnitPrice,
       round(coalesce(D.Amount, 0) + coalesce(D.SalesDiscAmt, 0), 2) as TotAmt, round(coalesce(D.SalesDiscAmt, 0), 2) as Discount,
       0 as PreTaxVal, round(coalesce(D.Amount, 0), 2) as AssAmt,
       coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GstRt,
       round(coalesce(D.Amount, 0) * coalesce(D.IGSTPer, 0) / 100, 2) as IgstAmt,
       round(coalesce(D.Amount, 0) * coalesce(D.VAT_Percentage, 0) / 100, 2) as CgstAmt,
       round(coalesce(D.Amount, 0) * coalesce(D.SGSTPer, 0) / 100, 2) as SgstAmt,
       0 as CesRt, 0 as CesAmt, 0 as CesNonAdvlAmt, 0 as StateCesRt, 0 as StateCesAmt, 0 as StateCesNonAdvlAmt, 0 as OthChrg,
       round(coalesce(D.Amount, 0) * (100 + coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) / 100, 2) as TotItemVal
  from ELMEVEX_Sales_Bill_Detail D
  left join ELMEVEX_Product_Details_MST P on P.Product_Details_Id = D.Product_Details_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = coalesce(nullif(D.Act_UOM, 0), D.UOM_Id)
 where D.Sales_Bill_Id = @Sales_Bill_Id::bigint;
select round(coalesce(H.Total_Amount, 0), 2) as AssVal, round(coalesce(H.VAT_Amount, 0), 2) as CgstVal,
       round(coalesce(H.SGSTAmt, 0), 2) as SgstVal, round(coalesce(H.IGSTAmt, 0), 2) as IgstVal, 0 as CesVal, 0 as StCesVal,
       round(coalesce(H.Discount_Amount, 0), 2) as Discount,
       round(coalesce((select sum(O.Amount) from ELMEVEX_Sales_Bill_OtherCharges O where O.Sales_Bill_Id = H.Sales_Bill_Id), 0), 2) as OthChrg,
       round(case when H.RoundOff = '-' then -1 else 1 end * coalesce(H.RoundOffAmt, 0), 2) as RndOffAmt,
       round(coalesce(H.Net_Amount, 0), 2) as TotInvVal, 0 as TotInvValFc
  from ELMEVEX_Sales_Bill_Header H where H.Sales_Bill_Id = @Sales_Bill_Id::bigint
