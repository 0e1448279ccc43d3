-- FormGSTR1 (GSTR 1, Detail): the sales bills that {@Strcon} picks (SBH: company, customer, bill, bill date range,
-- cancelled or not), one row per bill and tax rate (CGST + SGST + IGST % of its lines): the recipient's GSTIN and
-- name, invoice no, date and value, place of supply (state code-name of the bill, else of the customer), the rate,
-- the taxable value of those lines (amount less discount) and the bill's cess (SalesExciseAmt).
select SBH.Sales_Bill_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name, SBH.Sales_Bill_No, SBH.Sales_Bill_Date,
       coalesce(SBH.Net_Amount, 0) as Net_Amount, coalesce(S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as Rate,
       sum(coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0)) as TaxableValue,
       coalesce(SBH.SalesExciseAmt, 0) as CessAmount
  from ELMEVEX_Sales_Bill_Header SBH
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = SBH.Customer_Id
  join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = SBH.Sales_Bill_Id
  left join StateMst S on S.StateId = coalesce(nullif(SBH.StateId, 0), C.StateId)
 where 1 = 1 {@Strcon}
 group by SBH.Sales_Bill_Id, C.Customer_Id, S.StateId, 8
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No, 8
