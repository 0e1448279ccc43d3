-- Approves a credit note (FormCreditNoteApproval, @Return_id of tbl_Item_return_customer_header): Approve 'Y', the
-- approval date (@ApprovedDate, yyyymmdd) and the approving user (@ApprovedBy).
update tbl_Item_return_customer_header
set Approve = 'Y', ApprovedDate = @ApprovedDate::timestamp, ApprovedBy = @ApprovedBy::bigint
where Return_id = @Return_id::bigint
