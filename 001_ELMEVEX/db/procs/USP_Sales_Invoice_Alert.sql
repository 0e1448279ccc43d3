-- FormSalesInvoiceAlert (at start for a user with Sales Invoice Alert ticked on User Registration): the sales bills of
-- company @Companyid and branch @Branchid dated @Fromdate to @Todate (yyyymmdd), cancelled ones left out: number, date,
-- customer, net, received, credit-noted and the balance, the pay mode and its reference, and the user who made the bill.
select coalesce(SBH.Prefix, '') || SBH.Sales_Bill_No as Sales_Bill_No, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       isnull(CM.Customer_Name, '') as Customer, isnull(SBH.Net_Amount, 0) as Net_Amount, SBH.Update_Received_Amount,
       SBH.Update_Credit_Note_Amount, isnull(SBH.Net_Amount, 0) - SBH.Update_Received_Amount - SBH.Update_Credit_Note_Amount as BalanceAmount,
       isnull(SBH.PayMode, '') as PayMode, isnull(SBH.Paydetails, '') as Paydetails, isnull(UM.User_Name, '') as Invoice_customer
  from ELMEVEX_Sales_Bill_Header as SBH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left outer join ELMEVEX_User_Mst as UM on UM.User_Id = SBH.Created_By
 where SBH.Company_Id = @Companyid::bigint and SBH.CBranch_Id = @Branchid::bigint and isnull(SBH.Cancellation, 'N') <> 'Y'
   and SBH.Sales_Bill_Date::date between @Fromdate::text::date and @Todate::text::date
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No
