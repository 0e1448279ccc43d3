-- FormSOStatusReport (Sales Order Status) and FormSOproductstatusReport (Item Wise Tracking), typed DataSet SoStatus: each
-- line of the sales orders of company @Company_Id dated @FromDate to @ToDate (of customer @Customer_Id, of item @Product_Id
-- when not 0): ordered, delivered (challans, Update_DC_Qty) and billed quantity (lines of the bills not cancelled made from
-- the order line), the balances to bill and to deliver and their status; @Status 'Pending' keeps the lines with something
-- left to bill, 'Completed' those without, else all.
select * from (
select CM.Customer_Name, SH.Customer_Id, SD.Product_Id, isnull(PDM.Category_Id, 0) as Category_Id,
       isnull(CAT.Category_Description, '') as Category_Description,
       isnull(PDM.Product_Details_Description, SD.OtherDesc) as Product_Details_Description, isnull(PDM.ItemCode, '') as ItemCode,
       isnull(UM.UOM_Description, '') as UOM_Description, SH.Order_Id, SH.Order_No, to_char(SH.Order_Date, 'DD/MM/YYYY') as Order_Date,
       SD.PriOrder_Quantity as Order_Qty,
       (select isnull(sum(BD.Quantity), 0) from ELMEVEX_Sales_Bill_Detail as BD
          inner join ELMEVEX_Sales_Bill_Header as BH on BH.Sales_Bill_Id = BD.Sales_Bill_Id and isnull(BH.Cancellation, 'N') <> 'Y'
         where SD.Order_Dtl_ID in (BD.Order_Dtl_ID, BD.SO_Dtl_Id)) as update_sales_bill_qty,
       SD.Update_DC_Qty
  from ELMEVEX_SalesOrder_Hdr as SH
       inner join ELMEVEX_SalesOrder_Dtl as SD on SD.Order_Id = SH.Order_Id
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SH.Customer_Id
       left outer join ELMEVEX_Product_Details_MST as PDM on PDM.Product_Details_Id = SD.Product_Id
       left outer join ELMEVEX_PRODUCT_CATEGORY_MST as CAT on CAT.Category_Id = PDM.Category_Id
       left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = PDM.UOM_Id
 where SH.Company_Id = @Company_Id::bigint and SH.Order_Date::date between @FromDate::date and @ToDate::date
   and (isnull(@Customer_Id::bigint, 0) = 0 or SH.Customer_Id = @Customer_Id::bigint)
   and (isnull(@Product_Id::bigint, 0) = 0 or SD.Product_Id = @Product_Id::bigint)) as S
 cross join lateral (select greatest(S.Order_Qty - S.update_sales_bill_qty, 0) as BalanceQty,
                            case when S.Order_Qty - S.update_sales_bill_qty > 0 then 'Pending' else 'Completed' end::citext as InvoiceStatus,
                            greatest(S.Order_Qty - S.Update_DC_Qty, 0) as DNBalanceQty,
                            case when S.Order_Qty - S.Update_DC_Qty > 0 then 'Pending' else 'Completed' end::citext as DNStatus) as B
 where isnull(@Status::citext, 'All') not in ('Pending', 'Completed') or B.InvoiceStatus = @Status::citext
 order by S.Order_Id, S.Product_Details_Description
