-- USP_JV_Register (JV_Register, Show): the saved journals' lines in the range; @Strcon is the form's condition
-- on D.LedgerId, H.CompanyId and JournalDate.
select H.JournalId, H.JournalNo, H.JournalDate, C.Customer_Name as Ledger, D.AmtType,
       coalesce(nullif(D.Particulars, ''), H.Narration) as Particulars, D.DebitAmount, D.CreditAmount
  from tbl_Journal_Hdr H
  join tbl_Journal_Dtl D on D.JournalId = H.JournalId
  left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = D.LedgerId
 where 1 = 1 {@Strcon}
 order by H.JournalDate, H.JournalId, D.Sl_No
