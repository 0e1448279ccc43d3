-- FormPOStatusReport (Purchase Order Status, as Usp_SOOrderStatusReport for sales orders): each line of the purchase
-- orders of company @Company_Id dated @FromDate to @ToDate (of supplier @Supplier_Id when not 0): ordered, received
-- (item receipts, and bills made straight from the order) and balance quantity; @Status 'Pending' keeps the lines with
-- a balance, 'Completed' those without, else all.
select * from (
select PH.PO_Id as Order_Id, PH.PO_No as Order_No, to_char(PH.PO_Date, 'DD/MM/YYYY') as Order_Date, PH.Supplier_Id as Customer_Id,
       CM.Customer_Name, PD.Product_Details_Id as Product_Id, isnull(PDM.ItemCode, '') as ItemCode,
       isnull(PDM.Product_Details_Description, PD.OtherDesc) as Product_Details_Description, isnull(UM.UOM_Description, '') as UOM_Description,
       isnull(PD.Order_Quantity, 0) as Order_Qty,
       isnull(PD.Update_Receipt_Quantity, 0) + (select isnull(sum(BD.Quantity), 0) from Elmevex_PurchaseBill_Dtl as BD
          where BD.PO_Detail_Id = PD.PO_Detail_Id and isnull(BD.PO_Receipt_Id, 0) = 0) as Received_Qty
  from ELMEVEX_PO_Header as PH
       inner join ELMEVEX_PO_Detail as PD on PD.PO_Id = PH.PO_Id
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = PH.Supplier_Id
       left outer join ELMEVEX_Product_Details_MST as PDM on PDM.Product_Details_Id = PD.Product_Details_Id
       left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = PD.UOM_Id
 where PH.Company_Id = @Company_Id::bigint and PH.PO_Date::date between @FromDate::date and @ToDate::date
   and (@Supplier_Id::bigint = 0 or PH.Supplier_Id = @Supplier_Id::bigint)) as S
 cross join lateral (select greatest(S.Order_Qty - S.Received_Qty, 0) as BalanceQty,
                            case when S.Order_Qty - S.Received_Qty > 0 then 'Pending' else 'Completed' end::citext as Status) as B
 where @Status::citext not in ('Pending', 'Completed') or B.Status = @Status::citext
 order by S.Order_Id, S.Product_Details_Description
