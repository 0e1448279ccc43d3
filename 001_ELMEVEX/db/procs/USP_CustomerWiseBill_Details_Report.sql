-- FormDCReport (Customer Wise Bill Details): table 0 the sales bills that {@StrCond} picks (SBH: Customer_Id, Company_Id,
-- CBranch_Id, Branch_Id, Sales_Bill_Date), cancelled ones left out, with their amounts (TaxAmount CGST + SGST,
-- IGSTTaxAmount IGST; StateId the customer's state code, which the form compares with the company's) and who
-- prepared them; table 1 their totals.
select SBH.Sales_Bill_No, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, CM.Customer_Name,
       isnull(BM.Branch_Name, '') as Branch_Name, isnull(SBH.Total_Amount, 0) as Total_Amount, isnull(CM.StateCode, '') as StateId,
       isnull(SBH.VAT_Amount, 0) + isnull(SBH.SGSTAmt, 0) as TaxAmount, isnull(SBH.IGSTAmt, 0) as IGSTTaxAmount,
       isnull(SBH.Net_Amount, 0) as Net_Amount, isnull(SBH.Order_Reference_No, '') as Order_Reference_No,
       isnull(UM.User_Code, '') as preparedby
  from ELMEVEX_Sales_Bill_Header as SBH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = SBH.Branch_Id
       left outer join ELMEVEX_User_Mst as UM on UM.User_Id = SBH.Created_By
 where isnull(SBH.Cancellation, 'N') <> 'Y' {@StrCond}
 order by SBH.Sales_Bill_Id;
select coalesce(sum(SBH.Total_Amount), 0) as Total_Amount, coalesce(sum(isnull(SBH.VAT_Amount, 0) + isnull(SBH.SGSTAmt, 0) + isnull(SBH.IGSTAmt, 0)), 0) as TaxAmount,
       coalesce(sum(SBH.Net_Amount), 0) as Net_Amount
  from ELMEVEX_Sales_Bill_Header as SBH
 where isnull(SBH.Cancellation, 'N') <> 'Y' {@StrCond}
