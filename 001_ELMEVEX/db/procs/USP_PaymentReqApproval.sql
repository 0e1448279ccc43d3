-- Approves a payment request (FormPaymentApproval, @PaymentReq_Id): its header takes Approve 'Y', the approval date
-- (@ApproveDate, yyyymmdd) and the approving user (@Approve_By).
update Elmevex_PaymentReq_Header
set Approve = 'Y', ApproveDate = @ApproveDate::timestamp, Approve_By = @Approve_By::bigint
where PaymentReq_Id = @PaymentReq_Id::bigint
