-- FormPaymentReport (Tag ReceiptRegisterReport): the receipts of the company dated @FromDate..@ToDate, of ledgers whose
-- name holds @Ledger and cheque nos holding @ChequeNo; one row per receipt, its bills joined, in the grid's column order.
select H.Payment_Receipt_No as VoucherNo, to_char(H.Payment_Receipt_Date, 'DD/MM/YYYY') as VoucherDate, C.Customer_Name as Ledger,
       string_agg(D.Sales_Bill_No::text, ', ' order by D.Payment_Receipt_Detail_Id) as Sales_Bill_No,
       sum(D.Bill_Amount_Paid) as BillPaymentAmt, H.Payment_Receipt_Amount as VoucherAmt, B.Customer_Name as BankName,
       H.Mode_Of_Payment_No as ChequeNo, to_char(H.Mode_Of_Payment_Date, 'DD/MM/YYYY') as ChequeDate, H.Remarks as Remark
  from ELMEVEX_PAYMENT_RECEIPT_HEADER H
  join ELMEVEX_Payment_Receipt_Detail D on D.Payment_Receipt_Id = H.Payment_Receipt_Id
  left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = D.LedgerId
  left join ELMEVEX_CUSTOMER_MST B on B.Customer_Id = H.Deposit_Bank_Id
 where H.Payment_Receipt_Date::date between @FromDate::date and @ToDate::date and H.Company_Id = @Company_Id::bigint
   and C.Customer_Name like '%' || coalesce(@Ledger, '') || '%' and coalesce(H.Mode_Of_Payment_No, '') like '%' || coalesce(@ChequeNo, '') || '%'
 group by H.Payment_Receipt_Id, C.Customer_Name, B.Customer_Name
 order by H.Payment_Receipt_Date, H.Payment_Receipt_No
