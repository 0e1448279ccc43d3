-- FormPurchaseReport (Purchase Register, PurchaseRegister.rdlc, typed DataSet PurchaseRegisterPrint): the purchase bills
-- of company @Company_Id dated @FromDate to @ToDate, of supplier @Supplier_Id when not 0: gross, discount, taxable
-- (SalesAmountWithoutAmt), tax (CGST + SGST + IGST) and its rate, net; Value1..Value4 as the typed DataSet has them.
select PBH.PurId, PBH.Supplier_Id, CM.Customer_Name, isnull(PBH.PurInvNo, '') as PurInvNo,
       isnull(to_char(PBH.PurInvDate, 'DD/MM/YYYY'), '') as PurInvDate,
       case when PBH.PurNo ~ '^[0-9]+$' then PBH.PurNo::text::bigint else 0 end as PurNo,
       to_char(PBH.PurDate, 'DD/MM/YYYY') as PurDate, isnull(PBH.Net_Amount_AED, 0) as salesAmountinUsd,
       isnull(PBH.Net_Amount, 0) as SalesAmtWithTax,
       isnull(PBH.Total_Amount, 0) - isnull(PBH.Discount_Amount, 0) as SalesAmountWithoutAmt,
       isnull(PBH.VAT_Amount, 0) + isnull(PBH.SGSTAmt, 0) + isnull(PBH.IGSTAmt, 0) as VAT_Amount,
       case when isnull(PBH.Total_Amount, 0) - isnull(PBH.Discount_Amount, 0) = 0 then 0
            else round((isnull(PBH.VAT_Amount, 0) + isnull(PBH.SGSTAmt, 0) + isnull(PBH.IGSTAmt, 0)) * 100
                       / (isnull(PBH.Total_Amount, 0) - isnull(PBH.Discount_Amount, 0)), 2) end as Vat,
       0 as Value1, 0 as Value2, 0 as Value3, 0 as Value4, isnull(PBH.PurNo, '') as Tr_No,
       isnull(PBH.Total_Amount, 0) as TGrossAmt, isnull(PBH.Discount_Amount, 0) as TDisAmt,
       isnull(PBH.Net_Amount, 0) as BillNetAmt, isnull(CM.City, '') as City
  from Elmevex_PurchaseBill_Hdr as PBH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = PBH.Supplier_Id
 where PBH.Company_Id = @Company_Id::bigint and PBH.PurDate::date between @FromDate::date and @ToDate::date
   and (@Supplier_Id::bigint = 0 or PBH.Supplier_Id = @Supplier_Id::bigint)
 order by PBH.PurDate, PBH.PurId
