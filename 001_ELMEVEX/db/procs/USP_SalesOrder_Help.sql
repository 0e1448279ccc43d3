-- USP_SalesOrder_Help (FormDeliveryChellan.Retrive_Edit): the open lines of the sales orders that the condition picks
-- (PH = order header, PD = its lines, e.g. "PH.Order_Id in(5)"), what is still to deliver as BalanceQty in the line's
-- own unit, with the product's units: UOM_* the secondary, PriUOM_* the primary, Act_* the unit the order was taken in.
select PD.Product_Id, PH.prefix_order_no as Order_No, PH.Order_Id, isnull(C.Category_Description, '') as Category_Description,
       P.Category_Id, isnull(PD.OtherDesc, '') as OtherDesc, PD.Order_Dtl_ID, isnull(B.Brand, '') as Brand, isnull(P.ItemCode, '') as ItemCode,
       isnull(PD.ConQty, 0) as ConQty, P.Product_Details_Description, P.Product_Details_Id, isnull(P.PHSNCode, '') as PHSNCode,
       isnull(SU.UOM_Description, '') as UOM_Description, isnull(PD.Sec_UOM, 0) as UOM_Id,
       isnull(PU.UOM_Description, '') as PriUOM_Description, isnull(PD.Pri_UOM, 0) as PriUOM_Id,
       isnull(AU.UOM_Description, '') as Act_UOMDesc, isnull(PD.Act_UOM, 0) as Act_UOM,
       PD.PriOrder_Quantity, PD.Order_Qty, PD.Act_Qty, isnull(P.MRP_Rate, 0) as ProductMRP, PD.MRP_Rate,
       case when PD.Act_UOM = PD.Pri_UOM or isnull(PD.ConQty, 0) = 0 then PD.PriOrder_Quantity - PD.Update_DC_Qty
            else (PD.PriOrder_Quantity - PD.Update_DC_Qty) * PD.ConQty end as BalanceQty,
       PD.Discount, PD.Update_DC_Qty, case when PD.Pri_Rate <> 0 then PD.Pri_Rate else PD.Act_Rate end as PriRate, PD.Act_Rate,
       isnull(P.CheckBoxSerialNo, 'N') as CheckBoxSerialNo
from ELMEVEX_SalesOrder_Hdr as PH
     inner join ELMEVEX_SalesOrder_Dtl as PD on PD.Order_Id = PH.Order_Id
     inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = PD.Product_Id
     left outer join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id = P.Category_Id
     left outer join ELMEVEX_Brand_MST as B on B.Brand_Id = P.Brand_Id
     left outer join ELMEVEX_UOM_MST as SU on SU.UOM_Id = PD.Sec_UOM
     left outer join ELMEVEX_UOM_MST as PU on PU.UOM_Id = PD.Pri_UOM
     left outer join ELMEVEX_UOM_MST as AU on AU.UOM_Id = PD.Act_UOM
where PD.PriOrder_Quantity > PD.Update_DC_Qty and {@strcond}
order by PH.Order_Id, PD.Order_Dtl_ID
