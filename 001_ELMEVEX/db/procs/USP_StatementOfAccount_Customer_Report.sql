-- FormLineReport (Statement of Accounts, Customer/Supplier; Summary): ledger @Customer_Id's vouchers dated @FromDt to
-- @ToDt (View_Acc_Ledger, company @CompanyId and branch @BranchId when not 0), one row per voucher with its debit and
-- credit to the ledger. @Type (the bill type) is not a column of the postings.
select VoucherId as Sales_Bill_Id, VoucherNo as Voucher_No, to_char(VoucherDate, 'DD/MM/YYYY') as Voucher_Date,
       coalesce(max(Particulars), '') as Narration, sum(Debit) as Debit, sum(Credit) as Credit
  from View_Acc_Ledger
 where LedgerId = @Customer_Id::bigint and VoucherType <> 'OPN'
   and VoucherDate::date between @FromDt::date and @ToDt::date
   and (@CompanyId::bigint = 0 or Company_Id = @CompanyId::bigint)
   and (@BranchId::bigint = 0 or coalesce(Branch_Id, @BranchId::bigint) = @BranchId::bigint)
 group by VoucherType, VoucherId, VoucherNo, VoucherDate
 order by VoucherDate, VoucherType, VoucherId
