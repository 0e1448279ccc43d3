-- FormProfitLossMonthWise (Month Wise Profit & Loss, its print and its chart with a ledger picked): per customer, the
-- sales bills (H) that {@Wherecond} picks (CBranch_Id, H.Customer_Id, H.Company_Id, month and year of Sales_Bill_Date),
-- cancelled ones left out: per month the goods' value sold (<Month>S, the lines' Amount) and their cost (<Month>P, the
-- lines' Quantity x Purchase_Rate).
select C.Customer_Name,
       sum(case when month(H.Sales_Bill_Date) = 1 then D.S else 0 end)::numeric(18,4) as JanS, sum(case when month(H.Sales_Bill_Date) = 1 then D.P else 0 end)::numeric(18,4) as JanP,
       sum(case when month(H.Sales_Bill_Date) = 2 then D.S else 0 end)::numeric(18,4) as FebS, sum(case when month(H.Sales_Bill_Date) = 2 then D.P else 0 end)::numeric(18,4) as FebP,
       sum(case when month(H.Sales_Bill_Date) = 3 then D.S else 0 end)::numeric(18,4) as MarchS, sum(case when month(H.Sales_Bill_Date) = 3 then D.P else 0 end)::numeric(18,4) as MarchP,
       sum(case when month(H.Sales_Bill_Date) = 4 then D.S else 0 end)::numeric(18,4) as AprilS, sum(case when month(H.Sales_Bill_Date) = 4 then D.P else 0 end)::numeric(18,4) as AprilP,
       sum(case when month(H.Sales_Bill_Date) = 5 then D.S else 0 end)::numeric(18,4) as MayS, sum(case when month(H.Sales_Bill_Date) = 5 then D.P else 0 end)::numeric(18,4) as MayP,
       sum(case when month(H.Sales_Bill_Date) = 6 then D.S else 0 end)::numeric(18,4) as JuneS, sum(case when month(H.Sales_Bill_Date) = 6 then D.P else 0 end)::numeric(18,4) as JuneP,
       sum(case when month(H.Sales_Bill_Date) = 7 then D.S else 0 end)::numeric(18,4) as JulyS, sum(case when month(H.Sales_Bill_Date) = 7 then D.P else 0 end)::numeric(18,4) as JulyP,
       sum(case when month(H.Sales_Bill_Date) = 8 then D.S else 0 end)::numeric(18,4) as AugestS, sum(case when month(H.Sales_Bill_Date) = 8 then D.P else 0 end)::numeric(18,4) as AugestP,
       sum(case when month(H.Sales_Bill_Date) = 9 then D.S else 0 end)::numeric(18,4) as SeptS, sum(case when month(H.Sales_Bill_Date) = 9 then D.P else 0 end)::numeric(18,4) as SeptP,
       sum(case when month(H.Sales_Bill_Date) = 10 then D.S else 0 end)::numeric(18,4) as OctS, sum(case when month(H.Sales_Bill_Date) = 10 then D.P else 0 end)::numeric(18,4) as OctP,
       sum(case when month(H.Sales_Bill_Date) = 11 then D.S else 0 end)::numeric(18,4) as NovS, sum(case when month(H.Sales_Bill_Date) = 11 then D.P else 0 end)::numeric(18,4) as NovP,
       sum(case when month(H.Sales_Bill_Date) = 12 then D.S else 0 end)::numeric(18,4) as DecS, sum(case when month(H.Sales_Bill_Date) = 12 then D.P else 0 end)::numeric(18,4) as DecP
  from ELMEVEX_Sales_Bill_Header as H
       inner join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
       inner join (select Sales_Bill_Id, sum(isnull(Amount, 0)) as S, sum(isnull(Quantity, 0) * isnull(Purchase_Rate, 0)) as P
                     from ELMEVEX_Sales_Bill_Detail group by Sales_Bill_Id) as D on D.Sales_Bill_Id = H.Sales_Bill_Id
 where isnull(H.Cancellation, 'N') <> 'Y' {@Wherecond}
 group by C.Customer_Name
 order by C.Customer_Name
