-- FormGSTRSellerReport (GSTR Seller Report): the purchase bills that {@Strcon} picks (PBH: company, seller, bill,
-- supplier's invoice date range; PDM: the product's HSN code), one row per bill, HSN code and tax rate (GSTPer of its
-- lines): the seller's name and GSTIN, the supplier's invoice no and date (the bill's own when none), the
-- HSN code, rate, quantity, taxable value (amount less discount), the CGST and SGST on it when the bill's state code is
-- the company's, else the IGST (as the purchase screen counts them), and the total with tax.
select B.*, B.TaxableValue + B.CGSTAmt + B.SGSTAmt + B.IGSTAmt as TotalAmount
  from (select PBH.PurId, C.Customer_Name as Supplier_Name, coalesce(C.GSTNo, '') as GSTNo,
               coalesce(nullif(PBH.PurInvNo, ''), PBH.PurNo) as PurInvNo, coalesce(PBH.PurInvDate, PBH.PurDate) as PurInvDate,
               coalesce(PDM.PHSNCode, '') as PHSNCode,
               coalesce(PBD.GSTPer, 0) as Rate,
               sum(coalesce(PBD.Act_Qty, PBD.Quantity, 0)) as Quantity,
               sum(coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) as TaxableValue,
               round(sum((coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) * coalesce(case when PBH.StateCode = M.StateCode then PBD.VAT_Percentage end, 0) / 100), 2) as CGSTAmt,
               round(sum((coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) * coalesce(case when PBH.StateCode = M.StateCode then PBD.SGSTPer end, 0) / 100), 2) as SGSTAmt,
               round(sum((coalesce(PBD.Amount, 0) - coalesce(PBD.Discount_Amount, 0)) * coalesce(case when PBH.StateCode = M.StateCode then 0 else PBD.IGSTPer end, 0) / 100), 2) as IGSTAmt
          from Elmevex_PurchaseBill_Hdr PBH
          join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = PBH.Supplier_Id
          join ELMEVEX_COMPANY_MST M on M.Company_Id = PBH.Company_Id
          join Elmevex_PurchaseBill_Dtl PBD on PBD.PurId = PBH.PurId
          join ELMEVEX_Product_Details_MST PDM on PDM.Product_Details_Id = PBD.Product_Details_Id
         where 1 = 1 {@Strcon}
         group by PBH.PurId, C.Customer_Id, 6, 7) B
 order by B.PurInvDate, B.PurId, B.PHSNCode, B.Rate
