-- FormLineReport (Statement of Accounts): OpenBal, ledger @Customer_Id's balance before @FromDt with its opening
-- balance (Dr +, Cr -).
select coalesce(sum(Debit - Credit), 0) as OpenBal from View_Acc_Ledger
 where LedgerId = @Customer_Id::bigint and (VoucherType = 'OPN' or VoucherDate::date < @FromDt::date)
