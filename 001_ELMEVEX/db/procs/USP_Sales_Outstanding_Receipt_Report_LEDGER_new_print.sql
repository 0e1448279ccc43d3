-- FormDCReportBillWise / FormInvReportBillWise print (Outstanding Bill Wise, one customer): tables 0 and 1 as
-- USP_Sales_Outstanding_Receipt_Report_LEDGER_new (the bills still owed that {@StrCond} picks, the receipts on account
-- that {@StrCon} picks); table 2 the customer the report is for (name, address, phone, mail, credit days).
select CM.Customer_Name, SBH.Customer_Id, isnull(BM.Branch_Name, '') as Branch_Name, SBH.Sales_Bill_No, SBH.Sales_Bill_Id,
       to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, SBH.Net_Amount, SBH.Update_Received_Amount, SBH.Update_Credit_Note_Amount,
       SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount as Balance,
       current_date - SBH.Sales_Bill_Date::date as DelayDays, current_date - SBH.Sales_Bill_Date::date - isnull(CM.Exceed_Days, 0) as CreditExceedDays,
       isnull(SBH.Order_Reference_No, '') as Order_Reference_No, ''::citext as MobileNo, isnull(CM.Phone, '') as phone
  from ELMEVEX_Sales_Bill_Header as SBH
       join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = SBH.Branch_Id
 where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint
   and SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount > 0 {@StrCond};
select coalesce(sum(T.Bill_Amount_Paid), 0) as payment_receipt_amount
  from (select D.LedgerId, D.Bill_Amount_Paid, H.Payment_Receipt_Date as Trans_Date
          from ELMEVEX_Payment_Receipt_Detail as D join ELMEVEX_PAYMENT_RECEIPT_HEADER as H on H.Payment_Receipt_Id = D.Payment_Receipt_Id
         where coalesce(D.Sales_Bill_Id, 0) = 0 and H.Company_Id = @Company_Id::bigint) as T
 where 1 = 1 {@StrCon};
select CM.Customer_Id, CM.Customer_Name, isnull(CM.Address1, '') as Address1, isnull(CM.Address2, '') as Address2, isnull(CM.City, '') as City,
       isnull(CM.Phone, '') as Phone, isnull(CM.EmailId, '') as EmailId, isnull(CM.Exceed_Days, 0) as Exceed_Days
  from ELMEVEX_CUSTOMER_MST as CM
 where CM.Customer_Id in (select SBH.Customer_Id from ELMEVEX_Sales_Bill_Header as SBH join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
                           where SBH.Company_Id = @Company_Id::bigint {@StrCond})
