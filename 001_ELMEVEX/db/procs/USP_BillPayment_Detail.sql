-- FormPayment_Acc.Payment_Help: the bill rows of a saved payment, with its cash/bank ledger's name.
select D.PO_Receipt_Id, D.PO_Receipt_No, D.PO_Receipt_Date, D.Amount, D.Already_Paid_Amount, D.Pay_Now, B.Customer_Name as Bank_Ledger
  from ELMEVEX_Bill_Payment_Detail D
  join ELMEVEX_Bill_Payment_Header H on H.Bill_Payment_Id = D.Bill_Payment_Id
  left join ELMEVEX_CUSTOMER_MST B on B.Customer_Id = H.BankId
 where D.Bill_Payment_Id = @Bill_Payment_Id::bigint
 order by D.Bill_Payment_Detail_Id
