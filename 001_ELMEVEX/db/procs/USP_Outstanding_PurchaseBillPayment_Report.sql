-- FormOutstandingSummaryReport (Outstanding Payment, Payable) and FormSupplierOutstandingBillWiseReport: the purchase
-- bills of company @Company_Id dated @FromDate..@ToDate (yyyymmdd) of supplier @Supplier_Id (0: every supplier) with a
-- balance still to pay (net less payments and debit notes), with the days from the bill to @ToDate (at least
-- @DelayDays when given);
-- Table1: the same summed per supplier.
select H.Supplier_Id, C.Customer_Code as Supplier_Code, C.Customer_Name as Supplier_Name, H.PurId as PO_Receipt_Id,
       H.PurNo as PO_Receipt_No, to_char(H.PurDate, 'DD/MM/YYYY') as PO_Receipt_Date, coalesce(H.PurInvNo, '') as PurInvNo,
       @ToDate::date - H.PurDate::date as Days, coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0) as Amount,
       coalesce(H.Update_Paid_Amt, 0) + coalesce(H.Update_Debit_Note_Amount, 0) as Already_Paid_Amount,
       coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0) - coalesce(H.Update_Paid_Amt, 0) - coalesce(H.Update_Debit_Note_Amount, 0) as Balance_Amount
  from Elmevex_PurchaseBill_Hdr H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Supplier_Id
 where H.Company_Id = @Company_Id::bigint and (@Supplier_Id::bigint = 0 or H.Supplier_Id = @Supplier_Id::bigint)
   and H.PurDate::date between @FromDate::date and @ToDate::date
   and coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0) - coalesce(H.Update_Paid_Amt, 0) - coalesce(H.Update_Debit_Note_Amount, 0) > 0
   and @ToDate::date - H.PurDate::date >= coalesce(@DelayDays::integer, 0)
 order by C.Customer_Name, H.PurDate, H.PurId;
select H.Supplier_Id, C.Customer_Code as Supplier_Code, C.Customer_Name as Supplier_Name,
       sum(coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0)) as Amount,
       sum(coalesce(H.Update_Paid_Amt, 0) + coalesce(H.Update_Debit_Note_Amount, 0)) as Already_Paid_Amount,
       sum(coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0) - coalesce(H.Update_Paid_Amt, 0) - coalesce(H.Update_Debit_Note_Amount, 0)) as Balance_Amount
  from Elmevex_PurchaseBill_Hdr H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Supplier_Id
 where H.Company_Id = @Company_Id::bigint and (@Supplier_Id::bigint = 0 or H.Supplier_Id = @Supplier_Id::bigint)
   and H.PurDate::date between @FromDate::date and @ToDate::date
   and coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0) - coalesce(H.Update_Paid_Amt, 0) - coalesce(H.Update_Debit_Note_Amount, 0) > 0
 group by H.Supplier_Id, C.Customer_Code, C.Customer_Name
 order by C.Customer_Name
