-- FormOutstandingSummaryReport (Item Receipt Report): the item receipts of company @Company_Id dated @FromDate..@ToDate
-- (yyyymmdd) of supplier @Supplier_Id (0: every supplier), with their amounts and what purchase bills took of them.
select H.PO_Receipt_Id, H.PO_Receipt_No, to_char(H.PO_Receipt_Date, 'DD/MM/YYYY') as PO_Receipt_Date, coalesce(H.DC_No, '') as DC_No,
       H.Supplier_Id, C.Customer_Code as Supplier_Code, C.Customer_Name as Supplier_Name,
       coalesce(H.Total_Amount, 0) as Total_Amount, coalesce(H.Discount_Amount, 0) as Discount_Amount,
       coalesce(H.VAT_Amount, 0) as CgstAmt, coalesce(H.SGSTAmt, 0) as SGSTAmt, coalesce(H.IGSTAmt, 0) as IGSTAmt,
       coalesce(H.Net_Amount, 0) as Net_Amount, coalesce(H.Update_Bill_Amount, 0) as Update_Bill_Amount
  from ELMEVEX_PURCHASE_RECEIPT_HEADER H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Supplier_Id
 where H.Company_Id = @Company_Id::bigint and (@Supplier_Id::bigint = 0 or H.Supplier_Id = @Supplier_Id::bigint)
   and H.PO_Receipt_Date::date between @FromDate::date and @ToDate::date
 order by H.PO_Receipt_Date, H.PO_Receipt_Id
