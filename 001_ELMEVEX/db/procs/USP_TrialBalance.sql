-- TrailBalanceOLd (Tag TrailBalance): each ledger's debit and credit totals of the postings that pass @Strcon
-- (" and Company_Id= n and convert(varchar(10),Voucherdate,112) between 'yyyymmdd' and 'yyyymmdd'", or
-- " and Voucherdate = ..."), with its net side (Type) and amount, in TrialBalanceDS's columns.
select P.LedgerId, coalesce(C.Customer_Name, '') as Customer_Name, coalesce(G.GroupName, '') as GroupName,
       sum(P.Debit) as Debit, sum(P.Credit) as Credit,
       (case when sum(P.Debit) >= sum(P.Credit) then 'Dr' else 'Cr' end)::citext as Type,
       abs(sum(P.Debit) - sum(P.Credit)) as Amount, max(P.VoucherDate) as VoucherDate, P.Company_Id, min(P.Branch_Id) as Branch_Id
  from (select * from View_Acc_Ledger where 1=1 {@Strcon}) P
  left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = P.LedgerId
  left join ELMEVEX_ACCGROUP_MST G on G.Group_Id = C.Group_Id
 group by P.LedgerId, C.Customer_Name, G.GroupName, P.Company_Id
 order by GroupName, Customer_Name
