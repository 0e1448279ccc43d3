-- BalanceSheetReport (Print): closing balances up to @ToDate of the company's postings, grouped by top account
-- group: Ledger = group name, Debit (assets) / Credit (liabilities) as text with two decimals; the net of the
-- income/expense groups is 'Profit and Loss A/c', postings without a known ledger 'Suspense', and opening balances
-- that do not balance 'Diff. in Opening Balances', so both sides total the same. TempBalanceFinal gets each
-- ledger's balance for the drill-down (GetSubLedgers_Debit/Credit, MainGroupdetail).
delete from TempBalanceFinal;
insert into TempBalanceFinal (Ledger, Customer_Id, Group_Id, Debit, Credit)
select coalesce(S.Customer_Name, 'Suspense'), P.LedgerId, S.Group_Id, greatest(sum(P.Debit) - sum(P.Credit), 0), greatest(sum(P.Credit) - sum(P.Debit), 0)
  from View_Acc_Ledger P left join V_AccLedgerSide S on S.LedgerId = P.LedgerId
 where coalesce(P.Company_Id, @Company_Id::bigint) = @Company_Id::bigint and P.VoucherDate::date <= @ToDate::date
 group by S.Customer_Name, P.LedgerId, S.Group_Id;
with B as (
    select case when S.Side = 'PL' then 'Profit and Loss A/c' else coalesce(S.TopGroup, 'Suspense') end::citext as Ledger,
           sum(T.Debit - T.Credit) as Net
      from TempBalanceFinal T left join V_AccLedgerSide S on S.LedgerId = T.Customer_Id
     group by 1
    union all
    select 'Diff. in Opening Balances', -sum(Debit - Credit) from TempBalanceFinal having sum(Debit - Credit) <> 0)
select Ledger, to_char(greatest(Net, 0), 'FM9999999999999990.00') as Debit, to_char(greatest(-Net, 0), 'FM9999999999999990.00') as Credit
  from B order by Ledger in ('Profit and Loss A/c', 'Diff. in Opening Balances'), Ledger
