-- FormLineReport (Ledger Balance Detail): table 0 the postings (View_Acc_Ledger as T: Trans_Date, CompanyId, BranchId,
-- Regularized 'Y' — no post-dated cheque is posted there) picked by {@StrCon} (ledger, Trans_Date range) and {@PdcStr};
-- table 1 OpeningBal: ledger @LedgerId's balance before @FromDate, its opening balance included (Dr +, Cr -).
select T.VoucherNo, to_char(T.Trans_Date, 'DD/MM/YYYY') as VoucherDate, coalesce(T.Particulars, '') as Remarks,
       T.VoucherType as VType, T.Debit, T.Credit
  from (select L.*, L.VoucherDate as Trans_Date, L.Company_Id as CompanyId, L.Branch_Id as BranchId, 'Y'::citext as Regularized
          from View_Acc_Ledger L where L.VoucherType <> 'OPN') T
 where 1=1 {@StrCon} {@PdcStr}
 order by T.Trans_Date, T.VoucherType, T.VoucherId;
select coalesce(sum(Debit - Credit), 0) as OpeningBal from View_Acc_Ledger
 where LedgerId = @LedgerId::bigint and (VoucherType = 'OPN' or VoucherDate::date < @FromDate::date)
