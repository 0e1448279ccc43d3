-- FormItemWiselastsales (Customer Wise Item Sales): each line of the sales bills of company @Company_Id dated @FromDate to
-- @ToDate, of customer @Customer_Id (0: every customer) and item @Product_Details_Id (0: every item), cancelled bills
-- left out: the item, the bill, its customer, quantity, rate and unit; the latest sale first.
select PD.Product_Details_Description, SBH.Sales_Bill_No, SBH.Sales_Bill_Id, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       CM.Customer_Name, coalesce(SBD.Act_Qty, SBD.Quantity, 0) as Quantity, coalesce(SBD.Act_Rate, SBD.Rate, 0) as Rate,
       isnull(UM.UOM_Description, '') as UOM_Description
  from ELMEVEX_Sales_Bill_Header as SBH
       join ELMEVEX_Sales_Bill_Detail as SBD on SBD.Sales_Bill_Id = SBH.Sales_Bill_Id
       join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left join ELMEVEX_Product_Details_MST as PD on PD.Product_Details_Id = SBD.Product_Details_Id
       left join ELMEVEX_UOM_MST as UM on UM.UOM_Id = coalesce(SBD.Act_UOM, SBD.UOM_Id)
 where isnull(SBH.Cancellation, 'N') <> 'Y' and SBH.Company_Id = @Company_Id::bigint
   and SBH.Sales_Bill_Date::date between @FromDate::date and @ToDate::date
   and (@Customer_Id::bigint = 0 or SBH.Customer_Id = @Customer_Id::bigint)
   and (@Product_Details_Id::bigint = 0 or SBD.Product_Details_Id = @Product_Details_Id::bigint)
 order by SBH.Sales_Bill_Date desc, SBH.Sales_Bill_Id desc, SBD.Sales_Bill_Detail_Id
