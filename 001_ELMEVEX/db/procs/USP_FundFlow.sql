-- ProFitNLoss (Tag "Fund Flow Report"): the change of each top account group's balance (income/expense groups as
-- 'Profit and Loss A/c') from before @FromDate to @ToDate in the company's postings: a rise of the credit side is a
-- source of funds, a rise of the debit side an application; both sides total the same (the one-sided opening
-- balances are no change: they stand before any period).
select Particulars, greatest(-Chg, 0) as Sources, greatest(Chg, 0) as Applications from (
    select (case when S.Side = 'PL' then 'Profit and Loss A/c' else coalesce(S.TopGroup, 'Suspense') end)::citext as Particulars,
           sum(P.Debit - P.Credit) as Chg
      from View_Acc_Ledger P left join V_AccLedgerSide S on S.LedgerId = P.LedgerId
     where coalesce(P.Company_Id, @Company_Id::bigint) = @Company_Id::bigint
       and P.VoucherDate::date between @FromDate::date and @ToDate::date and P.VoucherType <> 'OPN'
     group by 1) X
 where Chg <> 0
 order by Particulars = 'Profit and Loss A/c', Particulars
