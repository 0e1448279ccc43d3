-- FormPayment_Acc.Print: the payment's bill rows, as the typed DataSet Payment_Print reads them.
select Bill_Payment_Detail_Id, Bill_Payment_Id, PO_Receipt_Id, PO_Receipt_No, PO_Rept_No, BillType, PO_Receipt_Date, Amount,
       Already_Paid_Amount, Pay_Now, Balance_Amount
  from ELMEVEX_Bill_Payment_Detail where Bill_Payment_Id = @Bill_Payment_Id::bigint order by Bill_Payment_Detail_Id
