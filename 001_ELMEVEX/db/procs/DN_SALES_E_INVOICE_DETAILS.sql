-- DN_SALES_E_INVOICE_DETAILS @Sales_Bill_Id (SalesEwayGenerateReport, E-Debit Note Generate): the debit note
-- (ELMEVEX_DEBIT_NOTE_HEADER, its Debit_Note_Id; its party is a ledger of ELMEVEX_CUSTOMER_MST) as the e-invoice request's
-- sections, in the same nine result sets as CN_SALES_E_INVOICE_DETAILS (document type DBN; no e-way bill). The note
-- carries amounts, no goods and no tax: one service line per detail row (its narration, else the purchase bill).
select 'GST'::text as TaxSch, 'B2B'::text as SupTyp, 'N'::text as RegRev
  from ELMEVEX_DEBIT_NOTE_HEADER where Debit_Note_Id = @Sales_Bill_Id::bigint;
select 'DBN'::text as Typ, H.Debit_Note_No::text as No, to_char(H.Debit_Note_Date, 'DD/MM/YYYY') as Dt
  from ELMEVEX_DEBIT_NOTE_HEADER H where H.Debit_Note_Id = @Sales_Bill_Id::bigint;
select coalesce(C.TNGST, '') as Gstin, coalesce(C.Company_Name, '') as LglNm, coalesce(C.Company_Name, '') as TrdNm,
       coalesce(C.StateCode, '') as Pos, coalesce(C.Address1, '') as Addr1, coalesce(C.Address2, '') as Addr2,
       coalesce(C.City, '') as Loc, coalesce(C.Zip_Code, '') as Pin, coalesce(C.Phone, '') as Ph,
       coalesce(C.StateCode, '') as StCd, coalesce(C.EmailId, '') as Em
  from ELMEVEX_DEBIT_NOTE_HEADER H join ELMEVEX_COMPANY_MST C on C.Company_Id = H.Company_Id
 where H.Debit_Note_Id = @Sales_Bill_Id::bigint;
select coalesce(M.GSTNo, '') as Gstin, coalesce(M.Customer_Name, '') as LglNm, coalesce(M.Customer_Name, '') as TrdNm,
       coalesce(M.StateCode, '') as Pos, coalesce(M.Address1, '') as Addr1,
       coalesce(M.Address2, '') as Addr2, coalesce(M.City, '') as Loc, coalesce(M.Zip_Code, '') as Pin,
       coalesce(M.Phone, '') as Ph, coalesce(M.StateCode, '') as StCd, coalesce(M.EmailId, '') as Em
  from ELMEVEX_DEBIT_NOTE_HEADER H join ELMEVEX_CUSTOMER_MST M on M.Customer_Id = H.Supplier_Id
 where H.Debit_Note_Id = @Sales_Bill_Id::bigint;
select coalesce(C.Company_Name, '') as Nm, coalesce(C.Address1, '') as Addr1, coalesce(C.Address2, '') as Addr2,
       coalesce(C.City, '') as Loc, coalesce(C.Zip_Code, '') as Pin, coalesce(C.StateCode, '') as StCd
  from ELMEVEX_DEBIT_NOTE_HEADER H join ELMEVEX_COMPANY_MST C on C.Company_Id = H.Company_Id
 where H.Debit_Note_Id = @Sales_Bill_Id::bigint;
select ''::text as Gstin, ''::text as LglNm, ''::text as TrdNm, ''::text as Addr1, ''::text as Addr2, ''::text as Loc,
       ''::text as Pin, ''::text as StCd
  from ELMEVEX_DEBIT_NOTE_HEADER H where H.Debit_Note_Id = @Sales_Bill_Id::bigint;
select 'N'::text as Amount, ''::text as TransMode, ''::text as TransId, '0'::text as Distance, ''::text as TransDocNo,
       ''::text as TransDocDt, ''::text as VehNo, ''::text as VehType
  from ELMEVEX_DEBIT_NOTE_HEADER H where H.Debit_Note_Id = @Sales_Bill_Id::bigint;
select row_number() over (order by D.Debit_Note_Detail_Id)::text as SlNo, coalesce(P.PurNo, '') as PrdSlNo,
       coalesce(nullif(D.Narration, ''), 'Purchase bill ' || coalesce(P.PurNo, '')) as PrdDesc, 'Y'::text as IsServc,
       ''::text as HsnCd, 1 as Qty, 0 as FreeQty, 'OTH'::text as Unit, round(coalesce(D.Debit_Note_Amount, 0), 2) as UnitPrice,
       round(coalesce(D.Debit_Note_Amount, 0), 2) as TotAmt, 0 as Discount, 0 as PreTaxVal,
       round(coalesce(D.Debit_Note_Amount, 0), 2) as AssAmt, 0 as GstRt, 0 as IgstAmt, 0 as CgstAmt, 0 as SgstAmt,
       0 as CesRt, 0 as CesAmt, 0 as CesNonAdvlAmt, 0 as StateCesRt, 0 as StateCesAmt, 0 as StateCesNonAdvlAmt, 0 as OthChrg,
       round(coalesce(D.Debit_Note_Amount, 0), 2) as TotItemVal
  from ELMEVEX_DEBIT_NOTE_DETAIL D left join Elmevex_PurchaseBill_Hdr P on P.PurId = D.PurId
 where D.Debit_Note_Id = @Sales_Bill_Id::bigint;
select round(coalesce(sum(D.Debit_Note_Amount), 0), 2) as AssVal, 0 as CgstVal, 0 as SgstVal, 0 as IgstVal, 0 as CesVal,
       0 as StCesVal, 0 as Discount, 0 as OthChrg, 0 as RndOffAmt, round(coalesce(sum(D.Debit_Note_Amount), 0), 2) as TotInvVal,
       0 as TotInvValFc
  from ELMEVEX_DEBIT_NOTE_HEADER H join ELMEVEX_DEBIT_NOTE_DETAIL D on D.Debit_Note_Id = H.Debit_Note_Id
 where H.Debit_Note_Id = @Sales_Bill_Id::bigint
