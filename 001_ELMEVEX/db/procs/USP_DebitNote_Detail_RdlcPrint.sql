-- FormDebitNote.Print (Debit Note (A)): the note's lines with their purchase bills.
select D.Debit_Note_Detail_Id, D.Debit_Note_Id, D.PurId, B.PurNo, to_char(B.PurDate, 'DD/MM/YYYY') as PurDate, D.Narration, D.Debit_Note_Amount
  from ELMEVEX_DEBIT_NOTE_DETAIL D left join Elmevex_PurchaseBill_Hdr B on B.PurId = D.PurId
 where D.Debit_Note_Id = @Debit_Note_Id::bigint order by D.Debit_Note_Detail_Id
