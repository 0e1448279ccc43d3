-- FormPaymentReceipt_Acc.Print: the receipt's bill rows, as the typed DataSet PaymentReceipt_Print reads them.
select Payment_Receipt_Id, Sales_Bill_Id, Sales_Bill_No, Sales_Bill_Date, Bill_Amount, Already_Paid_Amount, Pay_Now, Balance_Amount
  from ELMEVEX_Payment_Receipt_Detail where Payment_Receipt_Id = @Payment_Receipt_Id::bigint order by Payment_Receipt_Detail_Id
