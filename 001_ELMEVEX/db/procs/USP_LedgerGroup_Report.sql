-- LedgerGroupReport: the ledgers of account group @Group_Id (every group, group by group, when 0) of company @Company_Id
-- (its own ledgers and the common ones), with the debits, credits and balance of their postings in that company
-- (View_Acc_Ledger, opening balance included) dated up to @AsOnDate.
select G.GroupName, C.Customer_Code, C.Customer_Name,
       coalesce(sum(L.Debit), 0)::numeric(18,2) as Debit, coalesce(sum(L.Credit), 0)::numeric(18,2) as Credit,
       (coalesce(sum(L.Debit), 0) - coalesce(sum(L.Credit), 0))::numeric(18,2) as BalanceAmt,
       to_char(abs(coalesce(sum(L.Debit), 0) - coalesce(sum(L.Credit), 0)), 'FM9999999999990.00') ||
       case when coalesce(sum(L.Debit), 0) >= coalesce(sum(L.Credit), 0) then ' Dr' else ' Cr' end as Balance
  from ELMEVEX_CUSTOMER_MST C
  join V_AccGrpMst G on G.Group_Id = C.Group_Id
  left join View_Acc_Ledger L on L.LedgerId = C.Customer_Id and L.Company_Id = @Company_Id::bigint and L.VoucherDate::date <= @AsOnDate::date
 where (C.Group_Id = @Group_Id::bigint or coalesce(@Group_Id::bigint, 0) = 0)
   and (C.Company_Id = @Company_Id::bigint or C.Common = '1')
 group by G.GroupName, C.Customer_Id, C.Customer_Code, C.Customer_Name
 order by G.GroupName, C.Customer_Name
