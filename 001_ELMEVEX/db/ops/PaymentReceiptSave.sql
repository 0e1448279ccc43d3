-- PaymentReceiptSave hook (FormPaymentReceipt_Acc), before each row: an edited receipt first gives back what its old
-- bill rows set against the sales bills and drops them (the form sends all rows again); each bill row then adds its
-- amount to the bill's Update_Received_Amount.
update ELMEVEX_Sales_Bill_Header B set Update_Received_Amount = B.Update_Received_Amount - D.Amt
  from (select Sales_Bill_Id, sum(Bill_Amount_Paid) as Amt from ELMEVEX_Payment_Receipt_Detail
         where Payment_Receipt_Id = @Payment_Receipt_Id::bigint group by Sales_Bill_Id) D
 where B.Sales_Bill_Id = D.Sales_Bill_Id and lower(@TableName) = 'elmevex_payment_receipt_header' and lower(@OpType) = 'edit';
delete from ELMEVEX_Payment_Receipt_Detail
 where Payment_Receipt_Id = @Payment_Receipt_Id::bigint and lower(@TableName) = 'elmevex_payment_receipt_header' and lower(@OpType) = 'edit';
update ELMEVEX_Sales_Bill_Header set Update_Received_Amount = Update_Received_Amount + @Bill_Amount_Paid::numeric
 where Sales_Bill_Id = @Sales_Bill_Id::bigint and lower(@TableName) = 'elmevex_payment_receipt_detail'
