-- FormGSTRSellerReport (GSTR Seller Report): the purchase bills that {@Strcon} picks (PBH: company, seller, bill,
-- supplier's invoice date range; PDM: the product's HSN code), one row per bill, HSN code and tax rate (CGST + SGST +
-- IGST % of its lines): the seller's name and GSTIN, the supplier's invoice no and date (the bill's own when none), the
-- HSN code, rate, quantity, taxable value (amount less discount), the CGST, SGST and IGST on it and the total with tax.
select B.*, B.TaxableValue + B.CGSTAmt + B.SGSTAmt + B.IGSTAmt as TotalAmount
  from (select PBH.PurId, C.Customer_Name as Supplier_Name, coalesce(C.GSTNo, '') as GSTNo,
               coalesce(nullif(PBH.PurInvNo, ''), PBH.PurNo) as PurInvNo, coalesce(PBH.PurInvDate, PBH.PurDate) as PurInvDate,
               coalesce(PDM.PHSNCode, '') as PHSNCode,
               coalesce(PBD.VAT_Percentage, 0) + coalesce(PBD.SGSTPer, 0) + coalesce(PBD.IGSTPer, 0) as Rate,
               sum(coalesce(PBD.Act_Qty, PBD.Quantity, 0)) as Quantity,
               sum(coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) as TaxableValue,
               round(sum((coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) * coalesce(PBD.VAT_Percentage, 0) / 100), 2) as CGSTAmt,
               round(sum((coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) * coalesce(PBD.SGSTPer, 0) / 100), 2) as SGSTAmt,
               round(sum((coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) * coalesce(PBD.IGSTPer, 0) / 100), 2) as IGSTAmt
          from Elmevex_PurchaseBill_Hdr PBH
          join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = PBH.Supplier_Id
          join Elmevex_PurchaseBill_Dtl PBD on PBD.PurId = PBH.PurId
          join ELMEVEX_Product_Details_MST PDM on PDM.Product_Details_Id = PBD.Product_Details_Id
         where 1 = 1 {@Strcon}
         group by PBH.PurId, C.Customer_Id, 6, 7) B
 order by B.PurInvDate, B.PurId, B.PHSNCode, B.Rate
