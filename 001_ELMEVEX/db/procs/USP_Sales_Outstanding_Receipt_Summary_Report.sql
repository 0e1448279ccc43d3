-- FormLineReport / FormDCReportBillWise CustomerOutstanding_Summary_Report (and FormDCReport's Print through FormLineReport),
-- report SalesOutstandingReceiptsSummaryReport: one row per customer of the sales bills of company @Company_Id, not
-- cancelled, that {@StrCond} picks (SBH header, CM customer): its opening balance (its ledger's OPN postings, Dr +), the
-- bills' net amount (Debit) and what was received or credit-noted against them (Credit).
select CM.Customer_Id as LedgerId, CM.Customer_Name as CustomerName, isnull(CM.Phone, '') as Phone, ''::citext as MobileNo,
       (select coalesce(sum(L.Debit - L.Credit), 0) from View_Acc_Ledger L where L.LedgerId = CM.Customer_Id and L.VoucherType = 'OPN') as OpeningBal,
       sum(SBH.Net_Amount) as Debit, sum(SBH.Update_Received_Amount + SBH.Update_Credit_Note_Amount) as Credit
  from ELMEVEX_Sales_Bill_Header as SBH
       join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
 where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint {@StrCond}
 group by CM.Customer_Id, CM.Customer_Name, CM.Phone
 order by CM.Customer_Name
