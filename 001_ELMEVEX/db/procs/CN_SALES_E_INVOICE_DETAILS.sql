-- CN_SALES_E_INVOICE_DETAILS @Sales_Bill_Id (SalesEwayGenerateReport, E-Credit Note Generate): the credit note
-- (tbl_Item_return_customer_header, its Return_id) as the e-invoice request's sections, in the same nine result sets
-- as SALES_E_INVOICE_DETAILS (document type CRN; no e-way bill).
select 'GST'::text as TaxSch, 'B2B'::text as SupTyp, 'N'::text as RegRev
  from tbl_Item_return_customer_header where Return_id = @Sales_Bill_Id::bigint;
select 'CRN'::text as Typ, R.Return_no::text as No, to_char(R.Return_date, 'DD/MM/YYYY') as Dt
  from tbl_Item_return_customer_header R where R.Return_id = @Sales_Bill_Id::bigint;
select coalesce(C.TNGST, '') as Gstin, coalesce(C.Company_Name, '') as LglNm, coalesce(C.Company_Name, '') as TrdNm,
       coalesce(C.StateCode, '') as Pos, coalesce(C.Address1, '') as Addr1, coalesce(C.Address2, '') as Addr2,
       coalesce(C.City, '') as Loc, coalesce(C.Zip_Code, '') as Pin, coalesce(C.Phone, '') as Ph,
       coalesce(C.StateCode, '') as StCd, coalesce(C.EmailId, '') as Em
  from tbl_Item_return_customer_header R join ELMEVEX_COMPANY_MST C on C.Company_Id = R.company_id
 where R.Return_id = @Sales_Bill_Id::bigint;
select coalesce(M.GSTNo, '') as Gstin, coalesce(M.Customer_Name, '') as LglNm, coalesce(M.Customer_Name, '') as TrdNm,
       coalesce(nullif(R.StateCode, ''), M.StateCode, '') as Pos, coalesce(M.Address1, '') as Addr1,
       coalesce(M.Address2, '') as Addr2, coalesce(M.City, '') as Loc, coalesce(M.Zip_Code, '') as Pin,
       coalesce(M.Phone, '') as Ph, coalesce(M.StateCode, '') as StCd, coalesce(M.EmailId, '') as Em
  from tbl_Item_return_customer_header R join ELMEVEX_CUSTOMER_MST M on M.Customer_Id = R.Customer_id
 where R.Return_id = @Sales_Bill_Id::bigint;
select coalesce(C.Company_Name, '') as Nm, coalesce(C.Address1, '') as Addr1, coalesce(C.Address2, '') as Addr2,
       coalesce(C.City, '') as Loc, coalesce(C.Zip_Code, '') as Pin, coalesce(C.StateCode, '') as StCd
  from tbl_Item_return_customer_header R join ELMEVEX_COMPANY_MST C on C.Company_Id = R.company_id
 where R.Return_id = @Sales_Bill_Id::bigint;
select ''::text as Gstin, ''::text as LglNm, ''::text as TrdNm, ''::text as Addr1, ''::text as Addr2, ''::text as Loc,
       ''::text as Pin, ''::text as StCd
  from tbl_Item_return_customer_header R where R.Return_id = @Sales_Bill_Id::bigint;
select 'N'::text as Amount, ''::text as TransMode, ''::text as TransId, '0'::text as Distance, ''::text as TransDocNo,
       ''::text as TransDocDt, ''::text as VehNo, ''::text as VehType
  from tbl_Item_return_customer_header R where R.Return_id = @Sales_Bill_Id::bigint;
select row_number() over (order by D.Return_Dtl_Id)::text as SlNo, coalesce(P.ItemCode, '') as PrdSlNo,
       coalesce(nullif(D.OtherDesc, ''), P.Product_Details_Description, '') as PrdDesc,
       case when coalesce(P.Servicetype, '') in ('Y', 'S', 'Service') then 'Y' else 'N' end as IsServc,
       coalesce(P.PHSNCode, '') as HsnCd, round(coalesce(D.Return_Qty, 0), 3) as Qty, 0 as FreeQty,
       coalesce(nullif(U.UQC, ''), 'NOS') as Unit, round(coalesce(D.Rate, 0), 2) as UnitPrice,
       round(coalesce(D.Amount, 0) + coalesce(D.DiscAmt, 0), 2) as TotAmt, round(coalesce(D.DiscAmt, 0), 2) as Discount,
       0 as PreTaxVal, round(coalesce(D.Amount, 0), 2) as AssAmt,
       coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GstRt,
       round(coalesce(D.Amount, 0) * coalesce(D.IGSTPer, 0) / 100, 2) as IgstAmt,
       round(coalesce(D.Amount, 0) * coalesce(D.CGSTPer, 0) / 100, 2) as CgstAmt,
       round(coalesce(D.Amount, 0) * coalesce(D.SGSTPer, 0) / 100, 2) as SgstAmt,
       0 as CesRt, 0 as CesAmt, 0 as CesNonAdvlAmt, 0 as StateCesRt, 0 as StateCesAmt, 0 as StateCesNonAdvlAmt, 0 as OthChrg,
       round(coalesce(D.Amount, 0) * (100 + coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) / 100, 2) as TotItemVal
  from tbl_Item_return_customer_detail D
  left join ELMEVEX_Product_Details_MST P on P.Product_Details_Id = D.Product_Details_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = coalesce(nullif(D.Act_UOM, 0), D.UOM_Id)
 where D.Return_id = @Sales_Bill_Id::bigint;
select round(coalesce(R.Total_Amount, 0), 2) as AssVal, round(coalesce(R.VAT_Amount, 0), 2) as CgstVal,
       round(coalesce(R.SGSTAmt, 0), 2) as SgstVal, round(coalesce(R.IGSTAmt, 0), 2) as IgstVal, 0 as CesVal, 0 as StCesVal,
       round(coalesce(R.Discount_Amount, 0), 2) as Discount, round(coalesce(R.OtherCharges, 0), 2) as OthChrg,
       round(case when R.RoundOff = '-' then -1 else 1 end * coalesce(R.RoundOffAmt, 0), 2) as RndOffAmt,
       round(coalesce(R.Net_Amount, 0), 2) as TotInvVal, 0 as TotInvValFc
  from tbl_Item_return_customer_header R where R.Return_id = @Sales_Bill_Id::bigint
