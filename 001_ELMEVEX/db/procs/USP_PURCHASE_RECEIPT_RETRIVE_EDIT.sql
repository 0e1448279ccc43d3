-- USP_PURCHASE_RECEIPT_RETRIVE_EDIT (FormPurchaseReceipt.Retrive_Edit): the receipt @PO_Receipt_Id's totals (Table)
-- and its lines (Table1) with their PO and category, product, units, PO line (ordered and already received of it) and tax ledgers.
select Total_Amount, Discount_Amount, VAT_Amount, CST_Amount, Net_Amount, SGSTAmt, IGSTAmt,
       coalesce(StateCode, '') as StateCode, coalesce(StateId, 0) as StateId
from ELMEVEX_PURCHASE_RECEIPT_HEADER where PO_Receipt_Id = @PO_Receipt_Id::bigint;
select H.PO_Receipt_No as PurNo, H.PO_Receipt_Id as PurId, coalesce(PO.PO_No, 0) as PO_No, coalesce(D.PO_Id, 0) as PO_Id,
       coalesce(P.Category_Description, '') as Category_Description, coalesce(D.Category_Id, 0) as Category_Id, coalesce(P.Product_Details_Description, '') as Product_Details_Description,
       D.Product_Details_Id, coalesce(B.Brand, '') as Brand, coalesce(P.PHSNCode, '') as PHSNCode, coalesce(D.Billed, 'N') as Billed,
       coalesce(D.OtherDesc, '') as OtherDesc, coalesce(P.Product_Details_Code, 0) as Product_Details_Code, coalesce(P.ItemCode, '') as ItemCode,
       D.PO_Receipt_Detail_Id as pur_dtl_id, coalesce(U.UOM_Description, '') as UOM_Description, D.UOM_Id,
       coalesce(SU.UOM_Description, '') as SUOM_Description, coalesce(D.Snd_UomId, 0) as Snd_UomId,
       D.Purchase_Rate, coalesce(D.PO_Detail_Id, 0) as PO_Detail_Id, D.Snd_Rate, D.ConQty, D.Act_Qty, D.Act_Rate, D.Act_SalesRate,
       coalesce(AU.UOM_Description, '') as ActUOM_Description, D.Act_UOM, D.RateinAED, D.PriSalesRate, D.SecSalesRate, D.CST_Percentage,
       D.ExcisePer, coalesce(EX.Customer_Name, '') as ExciseLedger, coalesce(D.ExciseId, 0) as ExciseId, D.DiscAmt,
       coalesce(TX.Customer_Name, '') as TaxDesc, coalesce(D.TaxId, 0) as TaxId, coalesce(SG.Customer_Name, '') as SGSTLedger, coalesce(D.SGSTId, 0) as SGSTId,
       coalesce(IG.Customer_Name, '') as IGSTLedger, coalesce(D.IGSTId, 0) as IGSTId, D.GSTPer, D.Discount_Percentage, D.Order_Quantity,
       coalesce(POD.Update_Receipt_Quantity, 0) as Update_Receipt_Quantity, D.Received_Quantity, D.Snd_RQty, D.Amount,
       coalesce(P.CheckBoxSerialNo, 'N') as CheckBoxSerialNo, coalesce(D.IRUpdatedQty, 0) as IRUpdatedQty, coalesce(D.Return_Qty, 0) as Return_Qty
from ELMEVEX_PURCHASE_RECEIPT_DETAIL as D
inner join ELMEVEX_PURCHASE_RECEIPT_HEADER as H on H.PO_Receipt_Id = D.PO_Receipt_Id
left outer join ELMEVEX_View_Product_Details_Master as P on P.Product_Details_Id = D.Product_Details_Id
left outer join ELMEVEX_Brand_MST as B on B.Brand_Id = P.Brand_Id
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
left outer join ELMEVEX_UOM_MST as SU on SU.UOM_Id = D.Snd_UomId
left outer join ELMEVEX_UOM_MST as AU on AU.UOM_Id = D.Act_UOM
left outer join ELMEVEX_PO_Detail as POD on POD.PO_Detail_Id = D.PO_Detail_Id
left outer join ELMEVEX_PO_Header as PO on PO.PO_Id = POD.PO_Id
left outer join ELMEVEX_CUSTOMER_MST as EX on EX.Customer_Id = D.ExciseId
left outer join ELMEVEX_CUSTOMER_MST as TX on TX.Customer_Id = D.TaxId
left outer join ELMEVEX_CUSTOMER_MST as SG on SG.Customer_Id = D.SGSTId
left outer join ELMEVEX_CUSTOMER_MST as IG on IG.Customer_Id = D.IGSTId
where D.PO_Receipt_Id = @PO_Receipt_Id::bigint
order by D.PO_Receipt_Detail_Id;
