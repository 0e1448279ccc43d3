-- FormSalesRegisterMonthWise_WithoutReceipt (Month Wise Sales Register-Without Receipt): for company @Company_Id (and
-- customer @Customer_Id when not 0), over the fiscal year from @FromDate (1 April) to the next 1 April: per customer the
-- net amount of its bills (cancelled ones left out), month by month and in all.
select C.Customer_Name,
       sum(case when M = 4 then X.Amt else 0 end)::numeric(18,4) as April,
       sum(case when M = 5 then X.Amt else 0 end)::numeric(18,4) as May,
       sum(case when M = 6 then X.Amt else 0 end)::numeric(18,4) as June,
       sum(case when M = 7 then X.Amt else 0 end)::numeric(18,4) as July,
       sum(case when M = 8 then X.Amt else 0 end)::numeric(18,4) as Augest,
       sum(case when M = 9 then X.Amt else 0 end)::numeric(18,4) as Sept,
       sum(case when M = 10 then X.Amt else 0 end)::numeric(18,4) as Oct,
       sum(case when M = 11 then X.Amt else 0 end)::numeric(18,4) as Nov,
       sum(case when M = 12 then X.Amt else 0 end)::numeric(18,4) as Dec,
       sum(case when M = 1 then X.Amt else 0 end)::numeric(18,4) as Jan,
       sum(case when M = 2 then X.Amt else 0 end)::numeric(18,4) as Feb,
       sum(case when M = 3 then X.Amt else 0 end)::numeric(18,4) as March,
       sum(X.Amt)::numeric(18,4) as Total
  from (select H.Customer_Id, month(H.Sales_Bill_Date) as M, isnull(H.Net_Amount, 0) as Amt
            from ELMEVEX_Sales_Bill_Header H
           where H.Company_Id = @Company_Id::bigint and isnull(H.Cancellation, 'N') <> 'Y'
             and (coalesce(@Customer_Id::bigint, 0) = 0 or H.Customer_Id = @Customer_Id::bigint)
             and H.Sales_Bill_Date >= @FromDate::timestamp and H.Sales_Bill_Date < @FromDate::timestamp + interval '1 year') X
       join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = X.Customer_Id
 group by C.Customer_Name
 order by C.Customer_Name
