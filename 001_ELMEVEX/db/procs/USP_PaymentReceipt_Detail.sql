-- FormPaymentReceipt_Acc.Receipt_Help: the bill rows of a saved receipt, with its cash/bank ledger's name.
select D.LedgerId, D.Sales_Bill_Id, D.Sales_Bill_No, D.Sales_Bill_Date, D.Bill_Amount, D.Already_Paid_Amount, D.Pay_Now,
       B.Customer_Name as Bank_Ledger
  from ELMEVEX_Payment_Receipt_Detail D
  join ELMEVEX_PAYMENT_RECEIPT_HEADER H on H.Payment_Receipt_Id = D.Payment_Receipt_Id
  left join ELMEVEX_CUSTOMER_MST B on B.Customer_Id = H.Deposit_Bank_Id
 where D.Payment_Receipt_Id = @Payment_Receipt_Id::bigint
 order by D.Payment_Receipt_Detail_Id
