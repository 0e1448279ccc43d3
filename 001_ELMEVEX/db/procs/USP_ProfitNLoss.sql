-- ProFitNLoss (Tag "Profit Loss Report"): the company's postings dated @FromDate..@ToDate on ledgers of the income
-- and expense groups (V_AccLedgerSide.Side PL), one row per ledger: expenses (net debit) in Debit, incomes (net
-- credit) in Credit; then 'Net Profit' (on the Debit side) or 'Net Loss' (on the Credit side), so the sides total the same.
with L as (
    select S.TopGroup as GroupName, S.Customer_Name as Ledger, sum(P.Debit) - sum(P.Credit) as Net
      from View_Acc_Ledger P join V_AccLedgerSide S on S.LedgerId = P.LedgerId
     where S.Side = 'PL' and coalesce(P.Company_Id, @Company_Id::bigint) = @Company_Id::bigint
       and P.VoucherDate::date between @FromDate::date and @ToDate::date
     group by S.TopGroup, S.Customer_Name having sum(P.Debit) <> sum(P.Credit))
select GroupName, Ledger, greatest(Net, 0) as Debit, greatest(-Net, 0) as Credit from (
    select 0 as o, * from L
    union all
    select 1, ''::citext, (case when sum(Net) <= 0 then 'Net Profit' else 'Net Loss' end)::citext, -sum(Net) from L having count(*) > 0) X
 order by o, GroupName, Ledger
