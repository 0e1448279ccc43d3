-- FormPayment.Print (Credit Note (A)): the note's lines with their sales bills, as the typed DataSet CreditNotePrint reads them.
select D.Credit_Note_Detail_Id, D.Credit_Note_Id, D.Sales_Bill_Id, B.Sales_Bill_No, to_char(B.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       D.Narration, D.Credit_Note_Amount
  from ELMEVEX_CREDIT_NOTE_DETAIL D left join ELMEVEX_Sales_Bill_Header B on B.Sales_Bill_Id = D.Sales_Bill_Id
 where D.Credit_Note_Id = @Credit_Note_Id::bigint order by D.Credit_Note_Detail_Id
