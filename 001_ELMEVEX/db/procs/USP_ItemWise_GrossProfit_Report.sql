-- FormItemWiseGrossProfitReport (Item Wise Gross Profit Report): per item on the sales bills of company @Company_Id dated
-- from @FromDate up to (not including) @ToDate, cancelled bills left out, the one item @Product_Details_Id when not 0:
-- quantity sold, sales amount (the lines' Amount), its cost (Quantity x Purchase_Rate), the gross profit and its percent
-- on the cost (100 where there is no cost).
select P.ItemCode, P.Product_Details_Description, isnull(U.UOM_Description, '') as UOM_Description,
       X.Quantity, X.SalesAmt, X.PurchaseAmt, (X.SalesAmt - X.PurchaseAmt)::numeric(18,4) as GrossProfit,
       (case when X.PurchaseAmt = 0 then 100 else round((X.SalesAmt - X.PurchaseAmt) / X.PurchaseAmt * 100, 2) end)::numeric(18,2) as ProfitPer
  from (select D.Product_Details_Id, sum(isnull(D.Quantity, 0))::numeric(18,4) as Quantity, sum(isnull(D.Amount, 0))::numeric(18,4) as SalesAmt,
               sum(isnull(D.Quantity, 0) * isnull(D.Purchase_Rate, 0))::numeric(18,4) as PurchaseAmt
          from ELMEVEX_Sales_Bill_Header H join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = H.Sales_Bill_Id
         where H.Company_Id = @Company_Id::bigint and isnull(H.Cancellation, 'N') <> 'Y'
           and H.Sales_Bill_Date >= @FromDate::timestamp and H.Sales_Bill_Date < @ToDate::timestamp
           and (coalesce(@Product_Details_Id::bigint, 0) = 0 or D.Product_Details_Id = @Product_Details_Id::bigint)
         group by D.Product_Details_Id) X
       join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id = X.Product_Details_Id
       left join ELMEVEX_UOM_MST U on U.UOM_Id = P.UOM_Id
 order by P.Product_Details_Description
