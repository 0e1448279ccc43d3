-- Approves a quotation (FormQuotationApproval, @Quotation_Id): its header takes Approve 'Y', the approval date
-- (@ApproveDate, yyyymmdd) and the approving user (@Approve_By).
update ELMEVEX_Quotation_Header
set Approve = 'Y', ApproveDate = @ApproveDate::timestamp, Approve_By = @Approve_By::bigint
where Quotation_Id = @Quotation_Id::bigint
