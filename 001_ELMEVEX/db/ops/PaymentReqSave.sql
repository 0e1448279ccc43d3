-- PaymentReqSave hook (FormPaymentRequest): an edited request sends all its bill lines again, so the ones stored
-- before are dropped when its header comes; a deleted request takes its lines with it. The number of a new one:
-- see the trigger Elmevex_PaymentReq_No.
delete from Elmevex_PaymentReq_Detail
where lower(@TableName::text) = 'elmevex_paymentreq_header' and lower(@OpType::text) in ('edit', 'delete') and PaymentReq_Id = @PaymentReq_Id::bigint;
