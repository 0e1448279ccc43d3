-- FormLineReport (Statement of Accounts, Detail): as USP_StatementOfAccount_Customer_Report, one row per posting line.
select VoucherId as Sales_Bill_Id, VoucherNo as Voucher_No, to_char(VoucherDate, 'DD/MM/YYYY') as Voucher_Date,
       coalesce(Particulars, '') as Narration, Debit, Credit
  from View_Acc_Ledger
 where LedgerId = @Customer_Id::bigint and VoucherType <> 'OPN'
   and VoucherDate::date between @FromDt::date and @ToDt::date
   and (@CompanyId::bigint = 0 or Company_Id = @CompanyId::bigint)
   and (@BranchId::bigint = 0 or coalesce(Branch_Id, @BranchId::bigint) = @BranchId::bigint)
 order by VoucherDate, VoucherType, VoucherId
