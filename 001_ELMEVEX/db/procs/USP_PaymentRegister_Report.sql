-- FormPaymentReport (Tag PaymentRegisterReport): the payments of the company dated @FromDate..@ToDate, to ledgers whose
-- name holds @Ledger and cheque nos holding @ChequeNo; one row per payment, its bills joined, in the grid's column order.
select H.Bill_Payment_No as VoucherNo, to_char(H.Bill_Payment_Date, 'DD/MM/YYYY') as VoucherDate, C.Customer_Name as Ledger,
       string_agg(D.PO_Receipt_No::text, ', ' order by D.Bill_Payment_Detail_Id) as Sales_Bill_No,
       sum(D.Pay_Now) as BillPaymentAmt, H.Bill_Payment_Amount as VoucherAmt, B.Customer_Name as BankName,
       H.Mode_Of_Payment_No as ChequeNo, to_char(H.Mode_Of_Payment_Date, 'DD/MM/YYYY') as ChequeDate, H.Remarks as Remark
  from ELMEVEX_Bill_Payment_Header H
  left join ELMEVEX_Bill_Payment_Detail D on D.Bill_Payment_Id = H.Bill_Payment_Id
  left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Supplier_Id
  left join ELMEVEX_CUSTOMER_MST B on B.Customer_Id = H.BankId
 where H.Bill_Payment_Date::date between @FromDate::date and @ToDate::date and H.Company_Id = @Company_Id::bigint
   and coalesce(C.Customer_Name, '') like '%' || coalesce(@Ledger, '') || '%' and coalesce(H.Mode_Of_Payment_No, '') like '%' || coalesce(@ChequeNo, '') || '%'
 group by H.Bill_Payment_Id, C.Customer_Name, B.Customer_Name
 order by H.Bill_Payment_Date, H.Bill_Payment_No
