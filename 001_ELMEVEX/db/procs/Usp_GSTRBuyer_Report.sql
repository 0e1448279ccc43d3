-- FormGSTRBuyerReport (GSTR Buyer Report): the sales bills that {@Strcon} picks (SBH: company, buyer, bill, bill date
-- range; PDM: the product's HSN code), one row per bill, HSN code and tax rate (CGST + SGST + IGST % of its lines):
-- the buyer's name and GSTIN, invoice no and date, the HSN code, rate, quantity, taxable value (amount less discount),
-- the CGST, SGST and IGST on it and the total with tax.
select B.*, B.TaxableValue + B.CGSTAmt + B.SGSTAmt + B.IGSTAmt as TotalAmount
  from (select SBH.Sales_Bill_Id, C.Customer_Name, coalesce(C.GSTNo, '') as GSTNo, SBH.Sales_Bill_No, SBH.Sales_Bill_Date,
               coalesce(PDM.PHSNCode, '') as PHSNCode,
               coalesce(SBD.VAT_Percentage, 0) + coalesce(SBD.SGSTPer, 0) + coalesce(SBD.IGSTPer, 0) as Rate,
               sum(coalesce(SBD.Act_Qty, SBD.Quantity, 0)) as Quantity,
               sum(coalesce(SBD.Amount, 0) - coalesce(SBD.SalesDiscAmt, 0)) as TaxableValue,
               round(sum((coalesce(SBD.Amount, 0) - coalesce(SBD.SalesDiscAmt, 0)) * coalesce(SBD.VAT_Percentage, 0) / 100), 2) as CGSTAmt,
               round(sum((coalesce(SBD.Amount, 0) - coalesce(SBD.SalesDiscAmt, 0)) * coalesce(SBD.SGSTPer, 0) / 100), 2) as SGSTAmt,
               round(sum((coalesce(SBD.Amount, 0) - coalesce(SBD.SalesDiscAmt, 0)) * coalesce(SBD.IGSTPer, 0) / 100), 2) as IGSTAmt
          from ELMEVEX_Sales_Bill_Header SBH
          join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = SBH.Customer_Id
          join ELMEVEX_Sales_Bill_Detail SBD on SBD.Sales_Bill_Id = SBH.Sales_Bill_Id
          join ELMEVEX_Product_Details_MST PDM on PDM.Product_Details_Id = SBD.Product_Details_Id
         where 1 = 1 {@Strcon}
         group by SBH.Sales_Bill_Id, C.Customer_Id, 6, 7) B
 order by B.Sales_Bill_Date, B.Sales_Bill_No, B.PHSNCode, B.Rate
