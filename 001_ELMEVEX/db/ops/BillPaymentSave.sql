-- BillPaymentSave hook (FormPayment_Acc), before each row: an edited payment first gives back what its old bill rows
-- paid on the purchase bills and drops them (the form sends all rows again); each bill row then adds its amount to
-- the bill's Update_Paid_Amt.
update Elmevex_PurchaseBill_Hdr B set Update_Paid_Amt = coalesce(B.Update_Paid_Amt, 0) - D.Amt
  from (select PO_Receipt_Id, sum(Pay_Now) as Amt from ELMEVEX_Bill_Payment_Detail
         where Bill_Payment_Id = @Bill_Payment_Id::bigint group by PO_Receipt_Id) D
 where B.PurId = D.PO_Receipt_Id and lower(@TableName) = 'elmevex_bill_payment_header' and lower(@OpType) = 'edit';
delete from ELMEVEX_Bill_Payment_Detail
 where Bill_Payment_Id = @Bill_Payment_Id::bigint and lower(@TableName) = 'elmevex_bill_payment_header' and lower(@OpType) = 'edit';
update Elmevex_PurchaseBill_Hdr set Update_Paid_Amt = coalesce(Update_Paid_Amt, 0) + @Pay_Now::numeric
 where PurId = @PO_Receipt_Id::bigint and lower(@TableName) = 'elmevex_bill_payment_detail'
