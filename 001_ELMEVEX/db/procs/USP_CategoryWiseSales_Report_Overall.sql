-- FormCategoryWiseReport's chart with no category picked: the same sums as USP_CategoryWiseSales_Report over all
-- categories in one row (zeros where {@Wherecond} picks no sales bill line; the chart then finds no records).
select 'All Categories' as Category_Description,
       isnull(sum(case when month(H.Sales_Bill_Date) = 1 then D.Amount else 0 end), 0)::numeric(18,2) as JanS, isnull(sum(case when month(H.Sales_Bill_Date) = 1 then D.Quantity else 0 end), 0)::numeric(18,2) as JanP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 2 then D.Amount else 0 end), 0)::numeric(18,2) as FebS, isnull(sum(case when month(H.Sales_Bill_Date) = 2 then D.Quantity else 0 end), 0)::numeric(18,2) as FebP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 3 then D.Amount else 0 end), 0)::numeric(18,2) as MarchS, isnull(sum(case when month(H.Sales_Bill_Date) = 3 then D.Quantity else 0 end), 0)::numeric(18,2) as MarchP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 4 then D.Amount else 0 end), 0)::numeric(18,2) as AprilS, isnull(sum(case when month(H.Sales_Bill_Date) = 4 then D.Quantity else 0 end), 0)::numeric(18,2) as AprilP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 5 then D.Amount else 0 end), 0)::numeric(18,2) as MayS, isnull(sum(case when month(H.Sales_Bill_Date) = 5 then D.Quantity else 0 end), 0)::numeric(18,2) as MayP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 6 then D.Amount else 0 end), 0)::numeric(18,2) as JuneS, isnull(sum(case when month(H.Sales_Bill_Date) = 6 then D.Quantity else 0 end), 0)::numeric(18,2) as JuneP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 7 then D.Amount else 0 end), 0)::numeric(18,2) as JulyS, isnull(sum(case when month(H.Sales_Bill_Date) = 7 then D.Quantity else 0 end), 0)::numeric(18,2) as JulyP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 8 then D.Amount else 0 end), 0)::numeric(18,2) as AugestS, isnull(sum(case when month(H.Sales_Bill_Date) = 8 then D.Quantity else 0 end), 0)::numeric(18,2) as AugestP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 9 then D.Amount else 0 end), 0)::numeric(18,2) as SeptS, isnull(sum(case when month(H.Sales_Bill_Date) = 9 then D.Quantity else 0 end), 0)::numeric(18,2) as SeptP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 10 then D.Amount else 0 end), 0)::numeric(18,2) as OctS, isnull(sum(case when month(H.Sales_Bill_Date) = 10 then D.Quantity else 0 end), 0)::numeric(18,2) as OctP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 11 then D.Amount else 0 end), 0)::numeric(18,2) as NovS, isnull(sum(case when month(H.Sales_Bill_Date) = 11 then D.Quantity else 0 end), 0)::numeric(18,2) as NovP,
       isnull(sum(case when month(H.Sales_Bill_Date) = 12 then D.Amount else 0 end), 0)::numeric(18,2) as DecS, isnull(sum(case when month(H.Sales_Bill_Date) = 12 then D.Quantity else 0 end), 0)::numeric(18,2) as DecP,
       isnull(sum(D.Amount), 0)::numeric(18,2) as STotal, isnull(sum(D.Quantity), 0)::numeric(18,2) as PTotal
  from ELMEVEX_Sales_Bill_Header as H
       inner join ELMEVEX_Sales_Bill_Detail as D on D.Sales_Bill_Id = H.Sales_Bill_Id
       inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = D.Product_Details_Id
       inner join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id = P.Category_Id
 where isnull(H.Cancellation, 'N') <> 'Y' {@Wherecond}
