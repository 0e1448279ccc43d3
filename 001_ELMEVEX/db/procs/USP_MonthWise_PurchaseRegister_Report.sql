-- FormPurchaseRegisterMonthWise (Month Wise Purchase Register): the purchase bills that {@Wherecond} picks (SBH: Branch_Id,
-- Supplier_Id, Company_Id, month and year of PurDate), net amount per supplier and month and the year's total;
-- {@GroupBycond} is the having clause on sum(Net_Amount).
select CM.Customer_Name,
       sum(case when month(SBH.PurDate) = 1 then isnull(SBH.Net_Amount, 0) else 0 end) as "jan",
       sum(case when month(SBH.PurDate) = 2 then isnull(SBH.Net_Amount, 0) else 0 end) as "Feb",
       sum(case when month(SBH.PurDate) = 3 then isnull(SBH.Net_Amount, 0) else 0 end) as "March",
       sum(case when month(SBH.PurDate) = 4 then isnull(SBH.Net_Amount, 0) else 0 end) as "April",
       sum(case when month(SBH.PurDate) = 5 then isnull(SBH.Net_Amount, 0) else 0 end) as "May",
       sum(case when month(SBH.PurDate) = 6 then isnull(SBH.Net_Amount, 0) else 0 end) as "June",
       sum(case when month(SBH.PurDate) = 7 then isnull(SBH.Net_Amount, 0) else 0 end) as "July",
       sum(case when month(SBH.PurDate) = 8 then isnull(SBH.Net_Amount, 0) else 0 end) as "Augest",
       sum(case when month(SBH.PurDate) = 9 then isnull(SBH.Net_Amount, 0) else 0 end) as "Sept",
       sum(case when month(SBH.PurDate) = 10 then isnull(SBH.Net_Amount, 0) else 0 end) as "Oct",
       sum(case when month(SBH.PurDate) = 11 then isnull(SBH.Net_Amount, 0) else 0 end) as "Nov",
       sum(case when month(SBH.PurDate) = 12 then isnull(SBH.Net_Amount, 0) else 0 end) as "Dec",
       sum(isnull(SBH.Net_Amount, 0)) as "Total"
  from Elmevex_PurchaseBill_Hdr as SBH
       inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Supplier_Id
 where 1 = 1 {@Wherecond}
 group by CM.Customer_Name {@GroupBycond}
 order by CM.Customer_Name
