-- GSTR export (FrmExcelExportGSTR2B hsn sheet): the sales bill lines that {@Strcond1} picks (sbh: bill date range,
-- company), not cancelled, less the credit note lines that {@Strcond2} picks (sbh: Return_date range, company), per
-- HSN code, unit and rate; the first result holds the number of HSN codes (as Category_Id).
drop table if exists pg_temp.H2;
create temp table H2 as
select coalesce(P.PHSNCode, '') as PHSNCode, P.Product_Details_Description, coalesce(U.UQC, U.UOM_Description, '') as UQC, L.G, L.Q, L.T,
       L.T * L.I / 100 as IGST, L.T * L.C / 100 as CGST, L.T * L.S / 100 as SGST
  from (select D.Product_Details_Id, D.UOM_Id, coalesce(D.VAT_Percentage, 0) as C, coalesce(D.SGSTPer, 0) as S, coalesce(D.IGSTPer, 0) as I,
               coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as G, coalesce(D.Quantity, 0) as Q,
               coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0) as T
          from ELMEVEX_Sales_Bill_Detail D join ELMEVEX_Sales_Bill_Header sbh on sbh.Sales_Bill_Id = D.Sales_Bill_Id
         where coalesce(sbh.Cancellation, 'N') <> 'Y' {@Strcond1}
        union all
        select D.Product_Details_Id, D.UOM_Id, coalesce(D.CGSTPer, 0), coalesce(D.SGSTPer, 0), coalesce(D.IGSTPer, 0),
               coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0), -coalesce(D.Return_Qty, 0),
               -(coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0))
          from tbl_Item_return_customer_detail D join tbl_Item_return_customer_header sbh on sbh.Return_id = D.Return_id
         where coalesce(sbh.Cancellation, 'N') <> 'Y' {@Strcond2}) L
  join ELMEVEX_Product_Details_MST P on P.Product_Details_Id = L.Product_Details_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = L.UOM_Id;
select count(distinct PHSNCode) as Category_Id from H2;
select PHSNCode, min(Product_Details_Description) as Description, UQC, sum(Q) as Qty, G as GSTPer, sum(T) as TaxableValue,
       sum(IGST) as IGST, sum(CGST) as CGST, sum(SGST) as SGST, 0 as ExciseAmt
  from H2 group by PHSNCode, UQC, G order by 1, G
