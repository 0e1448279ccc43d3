-- FormItemDetails (Bill Wise Item Details): the lines of the sales bills that {@StrCond} picks (SBH header: Customer_Id,
-- Company_Id, CBranch_Id, Sales_Bill_Date; pdm product: Product_Details_Id), cancelled bills left out, with the
-- customer's branch, bill by bill.
select concat(SBH.Prefix, SBH.Sales_Bill_No) as Sales_Bill_No, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       isnull(BM.Branch_Name, '') as Branch_Name, pdm.Product_Details_Description,
       coalesce(nullif(SBD.Act_Qty, 0), SBD.Quantity, 0) as Quantity, coalesce(nullif(SBD.Act_Rate, 0), SBD.Rate, 0) as Rate,
       isnull(SBD.Amount, 0) as Amount
  from ELMEVEX_Sales_Bill_Header as SBH
       inner join ELMEVEX_Sales_Bill_Detail as SBD on SBD.Sales_Bill_Id = SBH.Sales_Bill_Id
       inner join ELMEVEX_Product_Details_MST as pdm on pdm.Product_Details_Id = SBD.Product_Details_Id
       left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = SBH.Branch_Id
 where isnull(SBH.Cancellation, 'N') <> 'Y' {@StrCond}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_Id, SBD.Sales_Bill_Detail_Id
