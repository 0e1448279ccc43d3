-- DebitNoteDelete (FormDebitNote, toolbar Delete): removes the note with its lines; the form takes an empty answer as done.
delete from ELMEVEX_DEBIT_NOTE_DETAIL where Debit_Note_Id = @Debit_Note_Id::bigint;
delete from ELMEVEX_DEBIT_NOTE_HEADER where Debit_Note_Id = @Debit_Note_Id::bigint;
select ''
