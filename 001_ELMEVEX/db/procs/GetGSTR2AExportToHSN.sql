-- GST export API, GSTR 2A HSN summary for FrmExcelExportGSTR2A: the purchase bill lines that {@Arg1} picks (PBH: supplier
-- invoice date range, company) less the debit note lines that {@Arg2} picks (sbh: note date range, company), per HSN
-- code, unit and rate (a bill line's GSTPer: its CGST and SGST when the bill's state code is the company's, else its
-- IGST). result1: the number of HSN codes (as Category_Id); result2: the rows.
drop table if exists pg_temp.H2;
create temp table H2 as
select coalesce(P.PHSNCode, '') as PHSNCode, P.Product_Details_Description, coalesce(U.UQC, U.UOM_Description, '') as UQC, L.G, L.Q, L.T,
       L.T * L.I / 100 as igst, L.T * L.C / 100 as cgst, L.T * L.S / 100 as SGST
  from (select D.Product_Details_Id, D.UOM_Id, coalesce(case when PBH.StateCode = M.StateCode then D.VAT_Percentage end, 0) as C,
               coalesce(case when PBH.StateCode = M.StateCode then D.SGSTPer end, 0) as S, coalesce(case when PBH.StateCode = M.StateCode then 0 else D.IGSTPer end, 0) as I,
               coalesce(D.GSTPer, 0) as G, coalesce(D.Quantity, 0) as Q,
               coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0) as T
          from Elmevex_PurchaseBill_Dtl D join Elmevex_PurchaseBill_Hdr PBH on PBH.PurId = D.PurId join ELMEVEX_COMPANY_MST M on M.Company_Id = PBH.Company_Id
         where {@Arg1}
        union all
        select D.Product_Details_Id, D.UOM_Id, coalesce(D.CGSTPer, 0), coalesce(D.SGSTPer, 0), coalesce(D.IGSTPer, 0),
               coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0), -coalesce(D.Return_Qty, 0),
               -(coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0))
          from ELMEVEX_MaterialReturn_Detail D join ELMEVEX_MaterialReturn_Header sbh on sbh.Return_Id = D.Return_Id
         where {@Arg2}) L
  join ELMEVEX_Product_Details_MST P on P.Product_Details_Id = L.Product_Details_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = L.UOM_Id;
select count(distinct PHSNCode) as Category_Id from H2;
select PHSNCode, min(Product_Details_Description) as Description, UQC, sum(Q) as Qty, sum(T + igst + cgst + SGST) as Net_Amount, G as GSTPER,
       sum(T) as TaxableValue, sum(igst) as igst, sum(cgst) as cgst, sum(SGST) as SGST, 0 as ExciseAmt
  from H2 group by PHSNCode, UQC, G order by 1, G
