-- FormDCReportBillWise / FormInvReportBillWise (Outstanding Bill Wise, all customers): table 0 the sales bills of company
-- @Company_Id still owed (net less received and credit-noted), not cancelled, that {@StrCond} picks (SBH header, CM
-- customer; it may end in an order by), each with its own key Ids; table 1 their customers by name; table 2 each of
-- those customers' receipts on account (not set against a bill), in the order of table 1.
select CM.Customer_Name, SBH.Customer_Id, isnull(BM.Branch_Name, '') as Branch_Name, SBH.Sales_Bill_No, SBH.Sales_Bill_Id,
       to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, SBH.Net_Amount, SBH.Update_Received_Amount, SBH.Update_Credit_Note_Amount,
       SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount as Balance,
       current_date - SBH.Sales_Bill_Date::date as DelayDays, current_date - SBH.Sales_Bill_Date::date - isnull(CM.Exceed_Days, 0) as CreditExceedDays,
       isnull(SBH.Order_Reference_No, '') as Order_Reference_No, ''::citext as MobileNo, isnull(CM.Phone, '') as phone, SBH.Sales_Bill_Id as Ids
  from ELMEVEX_Sales_Bill_Header as SBH
       join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = SBH.Branch_Id
 where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint
   and SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount > 0 {@StrCond};
with C as (select distinct SBH.Customer_Id, CM.Customer_Name
             from ELMEVEX_Sales_Bill_Header as SBH join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
            where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint
              and SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount > 0
              and SBH.Sales_Bill_Id in (select SBH.Sales_Bill_Id from ELMEVEX_Sales_Bill_Header as SBH
                                          join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id where 1 = 1 {@StrCond}))
select C.Customer_Name, C.Customer_Id as Ids,
       (select coalesce(sum(D.Bill_Amount_Paid), 0) from ELMEVEX_Payment_Receipt_Detail as D
          join ELMEVEX_PAYMENT_RECEIPT_HEADER as H on H.Payment_Receipt_Id = D.Payment_Receipt_Id
         where D.LedgerId = C.Customer_Id and coalesce(D.Sales_Bill_Id, 0) = 0 and H.Company_Id = @Company_Id::bigint) as payment_receipt_amount
  from C order by C.Customer_Name, C.Customer_Id;
with C as (select distinct SBH.Customer_Id, CM.Customer_Name
             from ELMEVEX_Sales_Bill_Header as SBH join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
            where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint
              and SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount > 0
              and SBH.Sales_Bill_Id in (select SBH.Sales_Bill_Id from ELMEVEX_Sales_Bill_Header as SBH
                                          join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id where 1 = 1 {@StrCond}))
select C.Customer_Name, C.Customer_Id as Ids,
       (select coalesce(sum(D.Bill_Amount_Paid), 0) from ELMEVEX_Payment_Receipt_Detail as D
          join ELMEVEX_PAYMENT_RECEIPT_HEADER as H on H.Payment_Receipt_Id = D.Payment_Receipt_Id
         where D.LedgerId = C.Customer_Id and coalesce(D.Sales_Bill_Id, 0) = 0 and H.Company_Id = @Company_Id::bigint) as payment_receipt_amount
  from C order by C.Customer_Name, C.Customer_Id
