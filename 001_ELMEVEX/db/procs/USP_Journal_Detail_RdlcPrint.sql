-- FormJournal.Print: the journal voucher's lines, each with its ledger's name.
select D.JvDtlId, D.JournalId, D.Sl_No, D.LedgerId, C.Customer_Name as Ledger, D.AmtType, D.Particulars, D.DebitAmount, D.CreditAmount
  from tbl_Journal_Dtl D left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = D.LedgerId
 where D.JournalId = @JournalId::bigint order by D.Sl_No, D.JvDtlId
