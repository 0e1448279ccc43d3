-- USP_salesbillorder_Help (FormSalesBill.grid_help_ret): the lines of the sales orders that the condition picks (PH =
-- order header, PD = its lines, e.g. "PH.Order_Id in (5) And pd.Order_Dtl_ID Not in (7)") with quantity still to bill,
-- what is still to bill as BalQty in the line's own unit, the order's rates, discount, excise and GST with their ledgers,
-- and the product's units: UOM_* the secondary, priUOM* the primary, Act_* the unit the order was taken in. ConQty is the
-- line's conversion, else the product's, else 1 (the bill divides by it).
select PD.Product_Id, PH.prefix_order_no as Order_No, PH.Order_Id, isnull(PH.depart_name, '') as department,
       isnull(PH.Branch_Id, 0) as Branch_Id, isnull(C.Category_Description, '') as Category_Description,
       isnull(P.Category_Id, 0) as Category_Id, isnull(P.ItemCode, '') as ItemCode, P.Product_Details_Description,
       P.Product_Details_Id, isnull(B.Brand, '') as Brand, isnull(P.PHSNCode, '') as PHSNCode,
       isnull(PD.OtherDesc, '') as OtherDesc, PD.Order_Dtl_ID,
       isnull(SU.UOM_Description, '') as UOM_Description, isnull(PD.Sec_UOM, 0) as UOM_Id,
       isnull(PU.UOM_Description, '') as priUOM_Description, isnull(PD.Pri_UOM, 0) as priUOMId,
       isnull(AU.UOM_Description, '') as Act_UOMDesc, isnull(PD.Act_UOM, 0) as Act_UOM,
       PD.Order_Qty,
       case when PD.Act_UOM = PD.Pri_UOM or isnull(PD.ConQty, 0) = 0 then PD.PriOrder_Quantity - PD.update_sales_bill_qty
            else (PD.PriOrder_Quantity - PD.update_sales_bill_qty) * PD.ConQty end as BalQty,
       PD.Act_Rate, PD.Rate, coalesce(nullif(PD.ConQty, 0), nullif(P.ConQty, 0), 1) as ConQty,
       isnull(P.Purchase_Rate, 0) as Purchase_Rate, isnull(P.MRP_Rate, 0) as ProductMRP, PD.MRP_Rate,
       PD.Discount, PD.DisAmt as SODisAmt, isnull(EX.Customer_Name, '') as SOExcise, PD.ExciseId as SODuty_Id,
       PD.ExcisePer as SODutyPer, PD.CST_Percentage, PD.GSTPer,
       PD.VAT_Percentage, isnull(CG.Customer_Name, '') as TaxDesc, PD.TaxId,
       PD.SGSTPer, isnull(SG.Customer_Name, '') as SGSTLedger, PD.SGSTId,
       PD.IGSTPer, isnull(IG.Customer_Name, '') as IGSTLedger, PD.IGSTId,
       isnull(P.CheckBoxSerialNo, 'N') as CheckBoxSerialNo
from ELMEVEX_SalesOrder_Hdr as PH
     inner join ELMEVEX_SalesOrder_Dtl as PD on PD.Order_Id = PH.Order_Id
     inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = PD.Product_Id
     left outer join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id = P.Category_Id
     left outer join ELMEVEX_Brand_MST as B on B.Brand_Id = P.Brand_Id
     left outer join ELMEVEX_UOM_MST as SU on SU.UOM_Id = PD.Sec_UOM
     left outer join ELMEVEX_UOM_MST as PU on PU.UOM_Id = PD.Pri_UOM
     left outer join ELMEVEX_UOM_MST as AU on AU.UOM_Id = PD.Act_UOM
     left outer join ELMEVEX_CUSTOMER_MST as CG on CG.Customer_Id = PD.TaxId
     left outer join ELMEVEX_CUSTOMER_MST as SG on SG.Customer_Id = PD.SGSTId
     left outer join ELMEVEX_CUSTOMER_MST as IG on IG.Customer_Id = PD.IGSTId
     left outer join ELMEVEX_CUSTOMER_MST as EX on EX.Customer_Id = PD.ExciseId
where PD.PriOrder_Quantity > PD.update_sales_bill_qty and {@strcond}
order by PH.Order_Id, PD.Order_Dtl_ID
