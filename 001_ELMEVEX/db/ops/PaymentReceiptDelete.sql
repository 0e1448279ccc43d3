-- PaymentReceiptDelete (FormPaymentReceipt_Acc): the receipt and its bill rows, giving back to the sales bills what
-- it had set against them; the form takes "" as done.
update ELMEVEX_Sales_Bill_Header B set Update_Received_Amount = B.Update_Received_Amount - D.Amt
  from (select Sales_Bill_Id, sum(Bill_Amount_Paid) as Amt from ELMEVEX_Payment_Receipt_Detail
         where Payment_Receipt_Id = @Payment_Receipt_Id::bigint group by Sales_Bill_Id) D
 where B.Sales_Bill_Id = D.Sales_Bill_Id;
delete from ELMEVEX_Payment_Receipt_Detail where Payment_Receipt_Id = @Payment_Receipt_Id::bigint;
delete from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id = @Payment_Receipt_Id::bigint
