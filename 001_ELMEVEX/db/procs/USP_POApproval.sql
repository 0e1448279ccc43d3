-- Approves a purchase order (FormPurchaseOrderApproval, @PO_Id): its header takes APPROVED 'Y', the approval date
-- (@ApprovedDate, yyyymmdd) and the approving user (@ApprovedBy), as FormPurchaseOrder stores an approval.
update ELMEVEX_PO_Header
set APPROVED = 'Y', ApprovedDate = @ApprovedDate::timestamp, ApprovedBy = @ApprovedBy::bigint
where PO_Id = @PO_Id::bigint
