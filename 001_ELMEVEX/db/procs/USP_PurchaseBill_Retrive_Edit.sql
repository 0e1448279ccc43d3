-- USP_PurchaseBill_Retrive_Edit (@PurId): a saved purchase bill's lines (Table: FormPurchaseBillNew.Retrive_Edit reads
-- them into the grid; the Purchase_bill_Details_Rdlc columns among them) and its other charges (Table1).
select D.PurDtlId, D.PurId, coalesce(PH.PO_No::text, '') as PO_No, coalesce(D.PO_Id, 0) as PO_Id, coalesce(RH.PO_Receipt_No::text, '') as PO_Receipt_No, coalesce(D.PO_Receipt_Id, 0) as PO_Receipt_Id,
       coalesce(D.PO_Receipt_Detail_Id, 0) as PO_Receipt_Detail_Id, coalesce(D.PO_Detail_Id, 0) as PO_Detail_Id,
       coalesce(C.Category_Description, '') as Category_Description, coalesce(D.Category_Id, 0) as Category_Id,
       P.Product_Details_Code, coalesce(P.ItemCode, '') as ItemCode, P.Product_Details_Description, D.Product_Details_Id,
       coalesce(B.Brand, '') as Brand, coalesce(P.PHSNCode, '') as PHSNCode, coalesce(D.OtherDesc, '') as OtherDesc,
       coalesce(AU.UOM_Description, '') as ActUOM_Description, coalesce(D.Act_UOM, 0) as Act_UOM,
       coalesce(U.UOM_Description, '') as UOM_Description, coalesce(D.UOM_Id, 0) as UOM_Id,
       coalesce(SU.UOM_Description, '') as SUOM_Description, coalesce(D.Snd_UOM, 0) as Snd_UOM, coalesce(D.ConQty, 0) as ConQty,
       D.Act_Qty, D.Quantity, D.Snd_Qty, coalesce(D.Order_Quantity, 0) as Order_Quantity, coalesce(D.MRP_Rate, 0) as MRP_Rate,
       D.Act_Rate, D.Purchase_Rate, D.Snd_Rate, coalesce(D.RateinAED, 0) as RateinAED, coalesce(D.Act_SalesRate, 0) as Act_SalesRate,
       coalesce(D.CST_Percentage, 0) as CST_Percentage, coalesce(D.Discount_Percentage, 0) as Discount_Percentage,
       coalesce(D.Discount_Amount, 0) as Discount_Amount, coalesce(D.Warranty, 0) as Warranty,
       coalesce(EX.Customer_Name, '') as ExciseLedger, coalesce(D.ExciseId, 0) as ExciseId, coalesce(D.ExcisePer, 0) as ExcisePer,
       coalesce(D.GSTPer, 0) as GSTPer, coalesce(CG.Customer_Name, '') as TaxDesc, coalesce(D.TaxId, 0) as TaxId,
       coalesce(D.VAT_Percentage, 0) as VAT_Percentage, coalesce(SG.Customer_Name, '') as SGSTLedger, coalesce(D.SGSTId, 0) as SGSTId,
       coalesce(D.SGSTPer, 0) as SGSTPer, coalesce(IG.Customer_Name, '') as IGSTLedger, coalesce(D.IGSTId, 0) as IGSTId,
       coalesce(D.IGSTPer, 0) as IGSTPer, coalesce(D.FreightCharges, 0) as FreightCharges, D.Amount,
       coalesce(P.CheckBoxSerialNo, 'N') as CheckBoxSerialNo, coalesce(CU.Currency, '') as Currency
from Elmevex_PurchaseBill_Dtl as D
join Elmevex_PurchaseBill_Hdr as H on H.PurId = D.PurId
left join ELMEVEX_PO_Header as PH on PH.PO_Id = D.PO_Id
left join ELMEVEX_PURCHASE_RECEIPT_HEADER as RH on RH.PO_Receipt_Id = D.PO_Receipt_Id
left join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_Product_Category_MST as C on C.Category_Id = D.Category_Id
left join ELMEVEX_Brand_MST as B on B.Brand_Id = P.Brand_Id
left join ELMEVEX_UOM_MST as AU on AU.UOM_Id = D.Act_UOM
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
left join ELMEVEX_UOM_MST as SU on SU.UOM_Id = D.Snd_UOM
left join ELMEVEX_CUSTOMER_MST as EX on EX.Customer_Id = D.ExciseId
left join ELMEVEX_CUSTOMER_MST as CG on CG.Customer_Id = D.TaxId
left join ELMEVEX_CUSTOMER_MST as SG on SG.Customer_Id = D.SGSTId
left join ELMEVEX_CUSTOMER_MST as IG on IG.Customer_Id = D.IGSTId
left join CurrencyMaster as CU on CU.CurrencyId = H.CURRENCY_ID
where D.PurId = @PurId::bigint
order by D.Sl_No, D.PurDtlId;
select L.Customer_Name as Ledger, O.LedgerId, O.Amount
from Elmevex_PurchaseBill_OtherCharges as O left join ELMEVEX_CUSTOMER_MST as L on L.Customer_Id = O.LedgerId
where O.PurId = @PurId::bigint order by O.PurOthId
