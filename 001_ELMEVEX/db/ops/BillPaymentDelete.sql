-- BillPaymentDelete (FormPayment_Acc): the payment and its bill rows, giving back to the purchase bills what it had
-- paid on them; the form takes "" as done.
update Elmevex_PurchaseBill_Hdr B set Update_Paid_Amt = coalesce(B.Update_Paid_Amt, 0) - D.Amt
  from (select PO_Receipt_Id, sum(Pay_Now) as Amt from ELMEVEX_Bill_Payment_Detail
         where Bill_Payment_Id = @Bill_Payment_Id::bigint group by PO_Receipt_Id) D
 where B.PurId = D.PO_Receipt_Id;
delete from ELMEVEX_Bill_Payment_Detail where Bill_Payment_Id = @Bill_Payment_Id::bigint;
delete from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id = @Bill_Payment_Id::bigint
