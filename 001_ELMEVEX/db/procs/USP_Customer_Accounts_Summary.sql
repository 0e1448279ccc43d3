-- FormDCReport (Customer Outstanding, Receivable): one row per customer (a ledger under Sundry Debtors of company
-- @Company_Id, or @LedgerId alone when one is picked): its balance before @FromDate with its opening balance (Dr +,
-- Cr -), and its debits and credits among the postings (View_Acc_Ledger as T: Trans_Date, CompanyId, BranchId,
-- Regularized 'Y') that {@StrCon} and {@PdcStr} pick; {@OpenBal} keeps the customers whose balance is not nil.
select CustomerName, Phone, MobileNo, OpeningBal, sum(Debit) as Debit, sum(Credit) as Credit
  from (select C.Customer_Id, C.Customer_Name as CustomerName, isnull(C.Phone, '') as Phone, ''::citext as MobileNo,
               (select coalesce(sum(L.Debit - L.Credit), 0) from View_Acc_Ledger L
                 where L.LedgerId = C.Customer_Id and (L.VoucherType = 'OPN' or L.VoucherDate::date < @FromDate::date)) as OpeningBal,
               coalesce(T.Debit, 0) as Debit, coalesce(T.Credit, 0) as Credit
          from ELMEVEX_CUSTOMER_MST C
               join ELMEVEX_ACCGROUP_MST G on G.Group_Id = C.Group_Id and G.GroupName = 'Sundry Debtors'
               left join (select L.*, L.VoucherDate as Trans_Date, L.Company_Id as CompanyId, L.Branch_Id as BranchId, 'Y'::citext as Regularized
                            from View_Acc_Ledger L where L.VoucherType <> 'OPN') T on T.LedgerId = C.Customer_Id {@StrCon} {@PdcStr}
         where (C.Company_Id = @Company_Id::bigint or C.Common = 1) and (@LedgerId::bigint = 0 or C.Customer_Id = @LedgerId::bigint)) X
 group by Customer_Id, CustomerName, Phone, MobileNo, OpeningBal
having 1=1 {@OpenBal}
 order by CustomerName
