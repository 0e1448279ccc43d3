-- FormProfitLossReportBillWise (Bill wise Profit Loss): the sales bills (H) that {@Strcon} picks (CBranch_Id, H.Customer_Id,
-- H.Company_Id, H.Sales_Bill_Date), cancelled ones left out: the goods' value sold (SalesAmt, the lines' Amount) and what
-- they cost (PurchaseAmt, the lines' Quantity x Purchase_Rate), with the bill's discount, total and exchange rate.
select H.Sales_Bill_Id, H.Sales_Bill_No, to_char(H.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, C.Customer_Name,
       coalesce(D.SalesAmt, 0)::numeric(18,4) as SalesAmt, coalesce(D.PurchaseAmt, 0)::numeric(18,4) as PurchaseAmt,
       isnull(H.Discount_Amount, 0) as Discount_Amount, isnull(H.Total_Amount, 0) as Total_Amount,
       isnull(H.BillDisc, 0) as disc, isnull(H.EXCHANGE_RATE, 1) as EXCHANGE_RATE
  from ELMEVEX_Sales_Bill_Header as H
       left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
       left outer join (select Sales_Bill_Id, sum(isnull(Amount, 0)) as SalesAmt, sum(isnull(Quantity, 0) * isnull(Purchase_Rate, 0)) as PurchaseAmt
                          from ELMEVEX_Sales_Bill_Detail group by Sales_Bill_Id) as D on D.Sales_Bill_Id = H.Sales_Bill_Id
 where isnull(H.Cancellation, 'N') <> 'Y' {@Strcon}
 order by H.Sales_Bill_Date, H.Sales_Bill_No
