-- FormCOPaymetFollowup (Customer Outstanding For Payment Followup): the sales bills of company @Company_Id still owed
-- (net less received and credit-noted), not cancelled, of customer @Customer_Id (0: every customer), whose latest
-- follow-up note (ELMEVEX_Sales_FollowUp) asks for the next call on or before @ToDate, or that have none yet: the bill,
-- its balance, the days since it and the latest note with its next call date; the oldest bill first.
select CM.Customer_Name, SBH.Customer_Id, SBH.Sales_Bill_No, SBH.Sales_Bill_Id, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       SBH.Net_Amount, SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount as Balance,
       current_date - SBH.Sales_Bill_Date::date as DelayDays, isnull(F.Remarks, '') as Remarks,
       isnull(to_char(F.Next_FollowUp_Date, 'DD/MM/YYYY'), '') as Next_FollowUp_Date
  from ELMEVEX_Sales_Bill_Header as SBH
       join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left join lateral (select Remarks, Next_FollowUp_Date from ELMEVEX_Sales_FollowUp as F
                           where F.Sales_Bill_Id = SBH.Sales_Bill_Id order by F.FollowUp_Date desc, F.FollowUp_Id desc limit 1) as F on true
 where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint
   and SBH.Net_Amount - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount > 0
   and (@Customer_Id::bigint = 0 or SBH.Customer_Id = @Customer_Id::bigint)
   and (F.Next_FollowUp_Date is null or F.Next_FollowUp_Date::date <= @ToDate::date)
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No
