-- FormZeroSales (ZeroSalesCustomer): the customers (Sundry Debtors, CM) of {@COMPANYCOND} whose sales bills of the period
-- that {@Wherecond} picks (SBH: company, month, year or fiscal year; cancelled ones left out) come to what {@GroupBycond}
-- (a having on their sum) asks, nil sales, each with its sales per calendar month and in all. The customer and type
-- filters of {@Wherecond} are checked against the bills of the period (of any customer): a period without a single bill
-- lists no one.
select CM.Customer_Name,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 1 then SBH.Net_Amount end), 0) as Jan,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 2 then SBH.Net_Amount end), 0) as Feb,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 3 then SBH.Net_Amount end), 0) as March,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 4 then SBH.Net_Amount end), 0) as April,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 5 then SBH.Net_Amount end), 0) as May,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 6 then SBH.Net_Amount end), 0) as June,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 7 then SBH.Net_Amount end), 0) as July,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 8 then SBH.Net_Amount end), 0) as Augest,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 9 then SBH.Net_Amount end), 0) as Sept,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 10 then SBH.Net_Amount end), 0) as Oct,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 11 then SBH.Net_Amount end), 0) as Nov,
       coalesce(sum(case when month(SBH.Sales_Bill_Date) = 12 then SBH.Net_Amount end), 0) as "Dec",
       isnull(sum(SBH.Net_Amount), 0) as Total
  from ELMEVEX_CUSTOMER_MST as CM
       join ELMEVEX_ACCGROUP_MST as G on G.Group_Id = CM.Group_Id and G.GroupName = 'Sundry Debtors'
       left join ELMEVEX_Sales_Bill_Header as SBH on SBH.Customer_Id = CM.Customer_Id and isnull(SBH.Cancellation, 'N') <> 'Y' {@Wherecond}
 where {@COMPANYCOND}
   and CM.Customer_Id in (select CM.Customer_Id from ELMEVEX_CUSTOMER_MST as CM, ELMEVEX_Sales_Bill_Header as SBH where 1 = 1 {@Wherecond})
 group by CM.Customer_Id, CM.Customer_Name {@GroupBycond}
 order by CM.Customer_Name
