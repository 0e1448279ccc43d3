-- LedgerReport / AccountsBookReport: the postings (View_Acc_Ledger) of ledger @LedgerId in company @Company_Id from
-- @FromDate to @ToDate after an Opening Balance row (its opening balance and every posting before @FromDate), each
-- row with the running balance ('1234.00 Dr' / 'Cr').
with L as (
    select * from View_Acc_Ledger
     where LedgerId = @LedgerId::bigint and (Company_Id = @Company_Id::bigint or VoucherType = 'OPN')),
R as (
    select 0 as Seq, @FromDate::date::timestamp as VoucherDate, ''::citext as VoucherType, 0::bigint as VoucherId, ''::text as VoucherNo,
           'Opening Balance'::citext as Particulars,
           greatest(coalesce(sum(Debit - Credit), 0), 0) as Debit, greatest(coalesce(sum(Credit - Debit), 0), 0) as Credit
      from L where VoucherType = 'OPN' or VoucherDate::date < @FromDate::date
    union all
    select 1, VoucherDate, VoucherType, VoucherId, VoucherNo, Particulars, Debit, Credit
      from L where VoucherType <> 'OPN' and VoucherDate::date between @FromDate::date and @ToDate::date),
B as (
    select R.*, sum(Debit - Credit) over (order by Seq, VoucherDate, VoucherType, VoucherId rows unbounded preceding) as Bal from R)
select to_char(VoucherDate, 'DD/MM/YYYY') as VoucherDate, VoucherType, VoucherNo, Particulars,
       Debit::numeric(18,2) as Debit, Credit::numeric(18,2) as Credit,
       to_char(abs(Bal), 'FM9999999999990.00') || case when Bal < 0 then ' Cr' else ' Dr' end as Balance
  from B order by Seq, B.VoucherDate, B.VoucherType, B.VoucherId
