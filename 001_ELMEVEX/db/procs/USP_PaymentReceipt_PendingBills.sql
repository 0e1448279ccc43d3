-- FormPaymentReceipt_Acc.LoadBills: the customer's sales bills with a balance still open, oldest first.
select Sales_Bill_Id, Sales_Bill_No, to_char(Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, Net_Amount as Bill_Amount,
       Update_Received_Amount + Update_Credit_Note_Amount as Already_Paid_Amount
  from ELMEVEX_Sales_Bill_Header
 where Customer_Id = @Customer_Id::bigint and coalesce(Cancellation, 'N') = 'N'
   and Net_Amount - (Update_Received_Amount + Update_Credit_Note_Amount) > 0
 order by Sales_Bill_Date, Sales_Bill_Id
