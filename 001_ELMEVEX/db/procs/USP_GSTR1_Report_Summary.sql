-- FormGSTR1 (GSTR 1, Summary): one row per sales bill that {@Strcon} picks (SBH: company, customer, bill, bill date
-- range, cancelled or not): its customer and GSTIN, taxable value (Total_Amount), IGST, CGST (VAT_Amount), SGST,
-- cess (ExciseAmt, the bill's SalesExciseAmt) and invoice value (Net_Amount).
select SBH.Sales_Bill_Id, SBH.Sales_Bill_No, SBH.Sales_Bill_Date, C.Customer_Name, coalesce(C.GSTNo, '') as GSTNo,
       coalesce(SBH.Total_Amount, 0) as Total_Amount, coalesce(SBH.IGSTAmt, 0) as IGSTAmt,
       coalesce(SBH.VAT_Amount, 0) as VAT_Amount, coalesce(SBH.SGSTAmt, 0) as SGSTAmt,
       coalesce(SBH.SalesExciseAmt, 0) as ExciseAmt, coalesce(SBH.Net_Amount, 0) as Net_Amount
  from ELMEVEX_Sales_Bill_Header SBH
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = SBH.Customer_Id
 where 1 = 1 {@Strcon}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No
