-- DebitNoteSave hook (FormDebitNote, debit note (A)): an edited note sends all its bill lines again, so the ones stored
-- before are dropped when its header comes (their bill amounts and postings go back, see credit_debit_note_row).
delete from ELMEVEX_DEBIT_NOTE_DETAIL
where lower(@TableName::text) = 'elmevex_debit_note_header' and lower(@OpType::text) = 'edit' and Debit_Note_Id = @Debit_Note_Id::bigint;
