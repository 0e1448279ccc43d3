-- Approves a debit note (FormDebitNoteApproval, @Return_Id of ELMEVEX_MaterialReturn_Header): Approve 'Y', the
-- approval date (@ApproveDate, yyyymmdd) and the approving user (@Approve_By).
update ELMEVEX_MaterialReturn_Header
set Approve = 'Y', ApproveDate = @ApproveDate::timestamp, Approve_By = @Approve_By::bigint
where Return_Id = @Return_Id::bigint
