-- FormPayment_Acc.LoadBills: the supplier's purchase bills with a balance still open, oldest first.
select PurId as PO_Receipt_Id, PurNo as PO_Receipt_No, to_char(PurDate, 'DD/MM/YYYY') as PO_Receipt_Date,
       coalesce(NetAmt, Net_Amount) as Amount, coalesce(Update_Paid_Amt, 0) + coalesce(Update_Debit_Note_Amount, 0) as Already_Paid_Amount
  from Elmevex_PurchaseBill_Hdr
 where Supplier_Id = @Supplier_Id::bigint
   and coalesce(NetAmt, Net_Amount) - (coalesce(Update_Paid_Amt, 0) + coalesce(Update_Debit_Note_Amount, 0)) > 0
 order by PurDate, PurId
