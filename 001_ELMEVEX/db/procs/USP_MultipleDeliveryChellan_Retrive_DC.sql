-- USP_MultipleDeliveryChellan_Retrive_DC (FormSalesBill.Retrive_New and FormProformaInvoice.Retrive_New, invoice type
-- "From Delivery Challan"): the challan lines still to bill that the condition picks. DC is a challan line with its
-- header (e.g. " And DC.Delivery_Chellan_No in (15,16) And DC.Customer_Id = 42 And DC.Delivery_Chellan_Detail_Id Not in (7)",
-- the proforma's " and DC.SalesInv_Id = 0 and PF_Inv_Raised='N'"); SalesInv_Id is the sales bill (not cancelled) that
-- took of the line, else 0. Quantity, Rate and ConQty are the line's in the secondary unit and its factor (the bill
-- divides by it for the primary), BalQty and AlreadyBilledQty what is still to bill and what bills took (SaleQty, kept by
-- sales_bill_challan_qty) in the unit the challan was made in (Act_*), with its rate; the tax is the product's.
select DC.Delivery_Chellan_Id, DC.Delivery_Chellan_No, DC.Delivery_Chellan_Detail_Id, isnull(DC.Branch_Id, 0) as Branch_Id,
       isnull(DC.Order_Ref_Num, '') as Order_Ref_Num, coalesce(DC.Order_Ref_date, DC.Delivery_Chellan_Date) as DNOrder_Ref_date,
       isnull(DC.Order_Id, 0) as Order_Id, isnull(SO.prefix_order_no, '') as Order_No,
       DC.Product_Details_Id, V.Product_Details_Code, V.ItemCode, V.Product_Details_Description, V.Category_Id, V.Category_Description,
       isnull(B.Brand, '') as Brand, V.PHSNCode, isnull(DC.OtherDesc, '') as OtherDesc, V.CheckBoxSerialNo,
       isnull(SU.UOM_Description, '') as UOM_Description, coalesce(nullif(DC.Sec_UOM, 0), V.Snd_UOM) as UOM_Id,
       isnull(PU.UOM_Description, '') as PriUOM_Description, DC.UOM_Id as PriUOM_Id,
       isnull(AU.UOM_Description, '') as Act_UOMDesc, DC.Act_UOM, DC.Conv as ConQty,
       DC.Quantity * DC.Conv as Quantity, (DC.Rate / DC.Conv)::numeric(18,4) as Rate, DC.Act_Rate,
       case when DC.Act_UOM = DC.UOM_Id then DC.Quantity - DC.SaleQty else (DC.Quantity - DC.SaleQty) * DC.Conv end as BalQty,
       case when DC.Act_UOM = DC.UOM_Id then DC.SaleQty else DC.SaleQty * DC.Conv end as AlreadyBilledQty,
       isnull(DC.Discount, 0) as Discount, isnull(DC.MRP_Rate, 0) as MRP_Rate, V.MRP_Rate as ProductMRP, V.Purchase_Rate,
       V.Tax_Percentage, V.CGSTPer, V.SGSTPer
from (select H.Delivery_Chellan_No, H.Delivery_Chellan_Date, H.Customer_Id, H.Branch_Id, H.Order_Ref_Num, H.Order_Ref_date, D.*,
             coalesce(nullif(D.ConQty, 0), 1) as Conv,
             coalesce((select max(SB.Sales_Bill_Id) from ELMEVEX_Sales_Bill_Detail as SB
                       where SB.Delivery_Chellan_Detail_Id = D.Delivery_Chellan_Detail_Id
                         and not exists (select 1 from ELMEVEX_Sales_Bill_Header as SH where SH.Sales_Bill_Id = SB.Sales_Bill_Id and SH.Cancellation = 'Y')), 0) as SalesInv_Id
      from ELMEVEX_Delivery_Chellan_Header as H
      inner join ELMEVEX_Delivery_Chellan_Detail as D on D.Delivery_Chellan_Id = H.Delivery_Chellan_Id) as DC
inner join ELMEVEX_View_Product_Details_Master as V on V.Product_Details_Id = DC.Product_Details_Id
left outer join ELMEVEX_Brand_MST as B on B.Brand_Id = V.Brand_Id
left outer join ELMEVEX_UOM_MST as SU on SU.UOM_Id = coalesce(nullif(DC.Sec_UOM, 0), V.Snd_UOM)
left outer join ELMEVEX_UOM_MST as PU on PU.UOM_Id = DC.UOM_Id
left outer join ELMEVEX_UOM_MST as AU on AU.UOM_Id = DC.Act_UOM
left outer join ELMEVEX_SalesOrder_Hdr as SO on SO.Order_Id = DC.Order_Id
where DC.Quantity > DC.SaleQty {@Strcond}
order by DC.Delivery_Chellan_Id, DC.Delivery_Chellan_Detail_Id
