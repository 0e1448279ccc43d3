-- CreditNoteDelete (FormPayment, toolbar Delete): removes the note with its lines; the form takes an empty answer as done.
delete from ELMEVEX_CREDIT_NOTE_DETAIL where Credit_Note_Id = @Credit_Note_Id::bigint;
delete from ELMEVEX_CREDIT_NOTE_HEADER where Credit_Note_Id = @Credit_Note_Id::bigint;
select ''
