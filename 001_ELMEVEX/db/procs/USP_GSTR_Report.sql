-- FormGSTR (GSTR 2, purchases): the purchase bills that {@Strcon} picks (prh: company, supplier, bill, bill date
-- range), one row per bill and tax rate (GSTPer of its lines): the supplier's GSTIN and name, the
-- supplier's invoice no and date (the bill's own no and date when none), invoice value, place of supply (the bill's,
-- else its state code-name), the rate, the taxable value of those lines (amount less discount) and the bill's cess
-- (ExciseAmt). PO_Receipt_Id is the bill's id.
select prh.PurId as PO_Receipt_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name as Supplier_Name,
       coalesce(nullif(prh.PurInvNo, ''), prh.PurNo) as PO_Receipt_No, coalesce(prh.PurInvDate, prh.PurDate) as PO_Receipt_Date,
       coalesce(prh.Net_Amount, 0) as Net_Amount,
       coalesce(nullif(prh.PlaceofSupply, ''), S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(D.GSTPer, 0) as Rate,
       sum(coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0)) as TaxableValue,
       coalesce(prh.ExciseAmt, 0) as CessAmount
  from Elmevex_PurchaseBill_Hdr prh
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = prh.Supplier_Id
  join Elmevex_PurchaseBill_Dtl D on D.PurId = prh.PurId
  left join StateMst S on S.StateId = coalesce(nullif(prh.StateId, 0), C.StateId)
 where 1 = 1 {@Strcon}
 group by prh.PurId, C.Customer_Id, S.StateId, 8
 order by 5, prh.PurId, 8
