-- FormPaymentRequest.Print: the request's lines, each with its supplier and purchase bill.
select D.PaymentReq_Detail_Id, D.PaymentReq_Id, D.Ledger_Id, C.Customer_Name, D.BillNo, B.PurNo, B.PurInvNo, D.Req_Amount
  from Elmevex_PaymentReq_Detail D left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = D.Ledger_Id
       left join Elmevex_PurchaseBill_Hdr B on B.PurId = D.BillNo
 where D.PaymentReq_Id = @PaymentReq_Id::bigint order by D.PaymentReq_Detail_Id
