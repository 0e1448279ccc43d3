-- DayBookReport: every posting (View_Acc_Ledger, opening balances left out) of company @Company_Id from @FromDate to
-- @ToDate, voucher by voucher, with its ledger.
select to_char(L.VoucherDate, 'DD/MM/YYYY') as VoucherDate, L.VoucherType, L.VoucherNo, C.Customer_Name as Ledger,
       L.Particulars, L.Debit::numeric(18,2) as Debit, L.Credit::numeric(18,2) as Credit
  from View_Acc_Ledger L left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = L.LedgerId
 where L.VoucherType <> 'OPN' and L.Company_Id = @Company_Id::bigint
   and L.VoucherDate::date between @FromDate::date and @ToDate::date
 order by L.VoucherDate, L.VoucherType, L.VoucherId, L.Debit desc, C.Customer_Name
