-- FormItemDetails (Fast Moving Item: its grid and StockDetailsForAllItems.rdlc): the items sold on the sales bills that
-- {@StrCond} picks (SBH header: Company_Id, CBranch_Id, Sales_Bill_Date; PDM product: Product_Details_Id, Category_Id),
-- cancelled bills left out: per item and unit the quantity and value sold, the most sold first.
select PDM.Product_Details_Id, PDM.Product_Details_Code, isnull(PDM.ItemCode, '') as ItemCode, PDM.Product_Details_Description,
       isnull(UM.UOM_Description, '') as UOM_Description, sum(coalesce(nullif(SBD.Act_Qty, 0), SBD.Quantity, 0)) as Quantity,
       sum(isnull(SBD.Amount, 0)) as Amount
  from ELMEVEX_Sales_Bill_Header as SBH
       inner join ELMEVEX_Sales_Bill_Detail as SBD on SBD.Sales_Bill_Id = SBH.Sales_Bill_Id
       inner join ELMEVEX_Product_Details_MST as PDM on PDM.Product_Details_Id = SBD.Product_Details_Id
       left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = coalesce(nullif(SBD.Act_UOM, 0), SBD.UOM_Id)
 where isnull(SBH.Cancellation, 'N') <> 'Y' {@StrCond}
 group by PDM.Product_Details_Id, PDM.Product_Details_Code, PDM.ItemCode, PDM.Product_Details_Description, UM.UOM_Description
 order by Quantity desc, PDM.Product_Details_Description
