-- FormSalesRegisterMonthWise (Month Wise Sales Register): for company @Company_Id (and customer @Customer_Id when not 0),
-- over the fiscal year from @FromDate (1 April) to the next 1 April: per customer its sales (net amount of its bills,
-- cancelled ones left out) and its receipts (what the receipts set against its bills), month by month and in all; then
-- the month totals of the receipts and of the sales (one row each, none when there is nothing at all).
with X as (
    select 'Sales'::citext as Vouchertype, H.Customer_Id, month(H.Sales_Bill_Date) as M, isnull(H.Net_Amount, 0) as Amt
      from ELMEVEX_Sales_Bill_Header H
     where H.Company_Id = @Company_Id::bigint and isnull(H.Cancellation, 'N') <> 'Y'
       and (coalesce(@Customer_Id::bigint, 0) = 0 or H.Customer_Id = @Customer_Id::bigint)
       and H.Sales_Bill_Date >= @FromDate::timestamp and H.Sales_Bill_Date < @FromDate::timestamp + interval '1 year'
    union all
    select 'Receipt', D.LedgerId, month(R.Payment_Receipt_Date), isnull(D.Bill_Amount_Paid, 0)
      from ELMEVEX_PAYMENT_RECEIPT_HEADER R join ELMEVEX_Payment_Receipt_Detail D on D.Payment_Receipt_Id = R.Payment_Receipt_Id
     where R.Company_Id = @Company_Id::bigint
       and (coalesce(@Customer_Id::bigint, 0) = 0 or D.LedgerId = @Customer_Id::bigint)
       and R.Payment_Receipt_Date >= @FromDate::timestamp and R.Payment_Receipt_Date < @FromDate::timestamp + interval '1 year')
select C.Customer_Name, X.Vouchertype,
       coalesce(sum(case when X.M = 4 then X.Amt else 0 end), 0)::numeric(18,4) as April,
       coalesce(sum(case when X.M = 5 then X.Amt else 0 end), 0)::numeric(18,4) as May,
       coalesce(sum(case when X.M = 6 then X.Amt else 0 end), 0)::numeric(18,4) as June,
       coalesce(sum(case when X.M = 7 then X.Amt else 0 end), 0)::numeric(18,4) as July,
       coalesce(sum(case when X.M = 8 then X.Amt else 0 end), 0)::numeric(18,4) as Augest,
       coalesce(sum(case when X.M = 9 then X.Amt else 0 end), 0)::numeric(18,4) as Sept,
       coalesce(sum(case when X.M = 10 then X.Amt else 0 end), 0)::numeric(18,4) as Oct,
       coalesce(sum(case when X.M = 11 then X.Amt else 0 end), 0)::numeric(18,4) as Nov,
       coalesce(sum(case when X.M = 12 then X.Amt else 0 end), 0)::numeric(18,4) as Dec,
       coalesce(sum(case when X.M = 1 then X.Amt else 0 end), 0)::numeric(18,4) as Jan,
       coalesce(sum(case when X.M = 2 then X.Amt else 0 end), 0)::numeric(18,4) as Feb,
       coalesce(sum(case when X.M = 3 then X.Amt else 0 end), 0)::numeric(18,4) as March,
       coalesce(sum(case when 1 = 1 then X.Amt else 0 end), 0)::numeric(18,4) as Total
  from X join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = X.Customer_Id
 group by C.Customer_Name, X.Vouchertype
 order by C.Customer_Name, X.Vouchertype desc;
with X as (
    select 'Sales'::citext as Vouchertype, H.Customer_Id, month(H.Sales_Bill_Date) as M, isnull(H.Net_Amount, 0) as Amt
      from ELMEVEX_Sales_Bill_Header H
     where H.Company_Id = @Company_Id::bigint and isnull(H.Cancellation, 'N') <> 'Y'
       and (coalesce(@Customer_Id::bigint, 0) = 0 or H.Customer_Id = @Customer_Id::bigint)
       and H.Sales_Bill_Date >= @FromDate::timestamp and H.Sales_Bill_Date < @FromDate::timestamp + interval '1 year'
    union all
    select 'Receipt', D.LedgerId, month(R.Payment_Receipt_Date), isnull(D.Bill_Amount_Paid, 0)
      from ELMEVEX_PAYMENT_RECEIPT_HEADER R join ELMEVEX_Payment_Receipt_Detail D on D.Payment_Receipt_Id = R.Payment_Receipt_Id
     where R.Company_Id = @Company_Id::bigint
       and (coalesce(@Customer_Id::bigint, 0) = 0 or D.LedgerId = @Customer_Id::bigint)
       and R.Payment_Receipt_Date >= @FromDate::timestamp and R.Payment_Receipt_Date < @FromDate::timestamp + interval '1 year')
select
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 4 then X.Amt else 0 end), 0)::numeric(18,4) as April,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 5 then X.Amt else 0 end), 0)::numeric(18,4) as May,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 6 then X.Amt else 0 end), 0)::numeric(18,4) as June,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 7 then X.Amt else 0 end), 0)::numeric(18,4) as July,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 8 then X.Amt else 0 end), 0)::numeric(18,4) as Augest,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 9 then X.Amt else 0 end), 0)::numeric(18,4) as Sept,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 10 then X.Amt else 0 end), 0)::numeric(18,4) as Oct,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 11 then X.Amt else 0 end), 0)::numeric(18,4) as Nov,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 12 then X.Amt else 0 end), 0)::numeric(18,4) as Dec,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 1 then X.Amt else 0 end), 0)::numeric(18,4) as Jan,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 2 then X.Amt else 0 end), 0)::numeric(18,4) as Feb,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and X.M = 3 then X.Amt else 0 end), 0)::numeric(18,4) as March,
       coalesce(sum(case when X.Vouchertype = 'Receipt' and 1 = 1 then X.Amt else 0 end), 0)::numeric(18,4) as Total
  from X having count(*) > 0;
with X as (
    select 'Sales'::citext as Vouchertype, H.Customer_Id, month(H.Sales_Bill_Date) as M, isnull(H.Net_Amount, 0) as Amt
      from ELMEVEX_Sales_Bill_Header H
     where H.Company_Id = @Company_Id::bigint and isnull(H.Cancellation, 'N') <> 'Y'
       and (coalesce(@Customer_Id::bigint, 0) = 0 or H.Customer_Id = @Customer_Id::bigint)
       and H.Sales_Bill_Date >= @FromDate::timestamp and H.Sales_Bill_Date < @FromDate::timestamp + interval '1 year'
    union all
    select 'Receipt', D.LedgerId, month(R.Payment_Receipt_Date), isnull(D.Bill_Amount_Paid, 0)
      from ELMEVEX_PAYMENT_RECEIPT_HEADER R join ELMEVEX_Payment_Receipt_Detail D on D.Payment_Receipt_Id = R.Payment_Receipt_Id
     where R.Company_Id = @Company_Id::bigint
       and (coalesce(@Customer_Id::bigint, 0) = 0 or D.LedgerId = @Customer_Id::bigint)
       and R.Payment_Receipt_Date >= @FromDate::timestamp and R.Payment_Receipt_Date < @FromDate::timestamp + interval '1 year')
select
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 4 then X.Amt else 0 end), 0)::numeric(18,4) as April,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 5 then X.Amt else 0 end), 0)::numeric(18,4) as May,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 6 then X.Amt else 0 end), 0)::numeric(18,4) as June,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 7 then X.Amt else 0 end), 0)::numeric(18,4) as July,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 8 then X.Amt else 0 end), 0)::numeric(18,4) as Augest,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 9 then X.Amt else 0 end), 0)::numeric(18,4) as Sept,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 10 then X.Amt else 0 end), 0)::numeric(18,4) as Oct,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 11 then X.Amt else 0 end), 0)::numeric(18,4) as Nov,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 12 then X.Amt else 0 end), 0)::numeric(18,4) as Dec,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 1 then X.Amt else 0 end), 0)::numeric(18,4) as Jan,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 2 then X.Amt else 0 end), 0)::numeric(18,4) as Feb,
       coalesce(sum(case when X.Vouchertype = 'Sales' and X.M = 3 then X.Amt else 0 end), 0)::numeric(18,4) as March,
       coalesce(sum(case when X.Vouchertype = 'Sales' and 1 = 1 then X.Amt else 0 end), 0)::numeric(18,4) as Total
  from X having count(*) > 0
