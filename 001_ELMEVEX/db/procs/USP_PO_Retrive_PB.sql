-- USP_PO_Retrive_PB (@Strcond; FormPurchaseBillNew.Retrive_New, purchase invoice "Against PO"): the lines of the purchase
-- orders that {@Strcond} picks (PHD the order, PD its lines: the PO numbers picked in the PO help, the supplier, lines
-- not billed through a receipt and not billed in full, those already in the grid left out), each with its order and
-- what bills took of it (BilledQty), its product, the order's unit as the actual one (the product's primary and
-- secondary units and their factor), rate, discount, excise and GST ledgers as ordered.
select PHD.PO_No, PHD.PO_Id, PD.PO_Detail_Id, V.Category_Id, V.Category_Description, V.Product_Details_Code, V.ItemCode,
       PD.Product_Details_Id, V.Product_Details_Description, coalesce(B.Brand, '') as Brand, V.PHSNCode,
       coalesce(PD.OtherDesc, '') as OtherDesc, coalesce(PD.UOM_Id, 0) as Act_UOM, coalesce(AU.UOM_Description, '') as ActUOM_Description,
       V.UOM_Id, V.UOM_Description, V.Snd_UOM, V.SUOM_Description, V.ConQty,
       PD.Order_Quantity, coalesce(PD.BilledQty, 0) as BilledQty, coalesce(PD.Rate, 0) as Act_Rate,
       coalesce(PD.Discount_Percentage, 0) as Discount_Percentage,
       coalesce(EX.Customer_Name, '') as ExciseLedger, coalesce(PD.ExciseId, 0) as ExciseId, coalesce(PD.ExcisePer, 0) as ExcisePer,
       coalesce(PD.GSTPer, 0) as GSTPer, coalesce(TX.Customer_Name, '') as TaxDesc, coalesce(PD.TaxId, 0) as TaxId,
       coalesce(PD.VAT_Percentage, 0) as VAT_Percentage, coalesce(SG.Customer_Name, '') as SGSTLedger, coalesce(PD.SGSTId, 0) as SGSTId,
       coalesce(PD.SGSTPer, 0) as SGSTPer, coalesce(IG.Customer_Name, '') as IGSTLedger, coalesce(PD.IGSTId, 0) as IGSTId,
       coalesce(PD.IGSTPer, 0) as IGSTPer, V.CheckBoxSerialNo
from ELMEVEX_PO_Header as PHD
inner join ELMEVEX_PO_Detail as PD on PD.PO_Id = PHD.PO_Id
inner join ELMEVEX_View_Product_Details_Master as V on V.Product_Details_Id = PD.Product_Details_Id
left outer join ELMEVEX_Brand_MST as B on B.Brand_Id = V.Brand_Id
left outer join ELMEVEX_UOM_MST as AU on AU.UOM_Id = PD.UOM_Id
left outer join ELMEVEX_CUSTOMER_MST as EX on EX.Customer_Id = PD.ExciseId
left outer join ELMEVEX_CUSTOMER_MST as TX on TX.Customer_Id = PD.TaxId
left outer join ELMEVEX_CUSTOMER_MST as SG on SG.Customer_Id = PD.SGSTId
left outer join ELMEVEX_CUSTOMER_MST as IG on IG.Customer_Id = PD.IGSTId
where 1 = 1 {@Strcond}
order by PHD.PO_Id, PD.PO_Detail_Id
