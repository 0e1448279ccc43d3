-- FormCategoryWiseReport (Category Monthly Wise Sales: its print and, with a category picked, its chart): per product
-- category (C, the category of the line's product), the sales bill lines (H header, D line) that {@Wherecond} picks
-- (CBranch_Id, C.Category_Id, H.Company_Id, month and year of Sales_Bill_Date), cancelled bills left out: per month the
-- value sold (<Month>S, the lines' Amount) and the units (<Month>P, the lines' Quantity), and their totals.
select C.Category_Description,
       sum(case when month(H.Sales_Bill_Date) = 1 then D.Amount else 0 end)::numeric(18,2) as JanS, sum(case when month(H.Sales_Bill_Date) = 1 then D.Quantity else 0 end)::numeric(18,2) as JanP,
       sum(case when month(H.Sales_Bill_Date) = 2 then D.Amount else 0 end)::numeric(18,2) as FebS, sum(case when month(H.Sales_Bill_Date) = 2 then D.Quantity else 0 end)::numeric(18,2) as FebP,
       sum(case when month(H.Sales_Bill_Date) = 3 then D.Amount else 0 end)::numeric(18,2) as MarchS, sum(case when month(H.Sales_Bill_Date) = 3 then D.Quantity else 0 end)::numeric(18,2) as MarchP,
       sum(case when month(H.Sales_Bill_Date) = 4 then D.Amount else 0 end)::numeric(18,2) as AprilS, sum(case when month(H.Sales_Bill_Date) = 4 then D.Quantity else 0 end)::numeric(18,2) as AprilP,
       sum(case when month(H.Sales_Bill_Date) = 5 then D.Amount else 0 end)::numeric(18,2) as MayS, sum(case when month(H.Sales_Bill_Date) = 5 then D.Quantity else 0 end)::numeric(18,2) as MayP,
       sum(case when month(H.Sales_Bill_Date) = 6 then D.Amount else 0 end)::numeric(18,2) as JuneS, sum(case when month(H.Sales_Bill_Date) = 6 then D.Quantity else 0 end)::numeric(18,2) as JuneP,
       sum(case when month(H.Sales_Bill_Date) = 7 then D.Amount else 0 end)::numeric(18,2) as JulyS, sum(case when month(H.Sales_Bill_Date) = 7 then D.Quantity else 0 end)::numeric(18,2) as JulyP,
       sum(case when month(H.Sales_Bill_Date) = 8 then D.Amount else 0 end)::numeric(18,2) as AugestS, sum(case when month(H.Sales_Bill_Date) = 8 then D.Quantity else 0 end)::numeric(18,2) as AugestP,
       sum(case when month(H.Sales_Bill_Date) = 9 then D.Amount else 0 end)::numeric(18,2) as SeptS, sum(case when month(H.Sales_Bill_Date) = 9 then D.Quantity else 0 end)::numeric(18,2) as SeptP,
       sum(case when month(H.Sales_Bill_Date) = 10 then D.Amount else 0 end)::numeric(18,2) as OctS, sum(case when month(H.Sales_Bill_Date) = 10 then D.Quantity else 0 end)::numeric(18,2) as OctP,
       sum(case when month(H.Sales_Bill_Date) = 11 then D.Amount else 0 end)::numeric(18,2) as NovS, sum(case when month(H.Sales_Bill_Date) = 11 then D.Quantity else 0 end)::numeric(18,2) as NovP,
       sum(case when month(H.Sales_Bill_Date) = 12 then D.Amount else 0 end)::numeric(18,2) as DecS, sum(case when month(H.Sales_Bill_Date) = 12 then D.Quantity else 0 end)::numeric(18,2) as DecP,
       isnull(sum(D.Amount), 0)::numeric(18,2) as STotal, isnull(sum(D.Quantity), 0)::numeric(18,2) as PTotal
  from ELMEVEX_Sales_Bill_Header as H
       inner join ELMEVEX_Sales_Bill_Detail as D on D.Sales_Bill_Id = H.Sales_Bill_Id
       inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = D.Product_Details_Id
       inner join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id = P.Category_Id
 where isnull(H.Cancellation, 'N') <> 'Y' {@Wherecond}
 group by C.Category_Description
 order by C.Category_Description
