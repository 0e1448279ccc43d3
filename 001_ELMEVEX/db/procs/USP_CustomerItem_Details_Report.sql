-- FormDCReport (Customer Item Details, its grid and CustomerItemDetails.rdlc): the items sold on the bills that {@StrCond}
-- picks (SBH = sales bill header: Customer_Id, Company_Id, CBranch_Id, Branch_Id, Sales_Bill_Date), per customer
-- branch, item and unit: quantity and amount; cancelled bills left out.
select isnull(BM.Branch_Name, '') as Branch_Name, PD.Product_Details_Description, isnull(UM.UOM_Description, '') as UOM_Description,
       sum(SBD.Act_Qty) as Quantity, sum(SBD.Amount) as Amount
  from ELMEVEX_Sales_Bill_Header as SBH
       inner join ELMEVEX_Sales_Bill_Detail as SBD on SBD.Sales_Bill_Id = SBH.Sales_Bill_Id
       left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = SBH.Branch_Id
       left outer join ELMEVEX_Product_Details_MST as PD on PD.Product_Details_Id = SBD.Product_Details_Id
       left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = SBD.Act_UOM
 where isnull(SBH.Cancellation, 'N') <> 'Y' {@StrCond}
 group by BM.Branch_Name, PD.Product_Details_Description, UM.UOM_Description
 order by Branch_Name, PD.Product_Details_Description
