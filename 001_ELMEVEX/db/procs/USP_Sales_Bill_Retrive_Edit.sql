-- A saved sales bill for FormSalesBill.Retrive_Edit and Retrive_Repeat_Edit (@Sales_Bill_Id): the header with its
-- customer, customer branch and e-way transport details (EwbDtls), its lines with product, units, ledgers and what
-- returns or credit notes took back (a line from a proforma with the proforma's number), and its serial numbers.
select H.Sales_Bill_Id, C.Customer_Name, H.Customer_Id as Customer_ID, isnull(C.Customer_Code, '') as Customer_Code,
       isnull(C.Address1, '') as Address1, isnull(C.Address2, '') as Address2, isnull(B.Branch_Name, '') as Branch_Name,
       isnull(H.Branch_Id, 0) as Branch_Id, isnull(H.SalesInvoice, '') as SalesInvoice, isnull(H.InvoiceType, 'L') as InvoiceType,
       isnull(H.ContainerNo, '') as ContainerNo, isnull(H.SealNo, '') as SealNo, isnull(H.Weight, '') as Weight,
       isnull(H.CountryOfOrigin, '') as CountryOfOrigin, isnull(H.SalesExciseAmt, 0) as SalesExciseAmt,
       isnull(H.Order_Reference_No, '') as Order_Reference_No,
       to_char(coalesce(H.Order_Reference_Date, H.Sales_Bill_Date), 'YYYY-MM-DD') as Order_Reference_Date,
       to_char(coalesce(H.Order_Reference_Date, H.Sales_Bill_Date), 'YYYY-MM-DD') as Cust_PO_Date,
       isnull(H.Order_Id, 0) as Order_Id, isnull(H.SGSTAmt, 0) as SGSTAmt, isnull(H.IGSTAmt, 0) as IGSTAmt,
       isnull(H.StateCode, '') as StateCode, isnull(H.StateId, 0) as StateId,
       isnull(W.TransId, '') as TransId, isnull(W.TransName, '') as TransName, isnull(W.TransMode, '') as TransMode,
       isnull(W.Distance, H.Distance) as Distance, isnull(W.TransDocNo, '') as TransDocNo,
       to_char(coalesce(W.TransDocDt, H.Sales_Bill_Date), 'YYYY-MM-DD') as TransDocDt, isnull(W.VehNo, '') as VehNo,
       isnull(W.VehType, '') as VehType
from ELMEVEX_Sales_Bill_Header as H
join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
left join ELMEVEX_BRANCH_MST as B on B.Branch_Id = H.Branch_Id
left join EwbDtls as W on W.Sales_Bill_Id = H.Sales_Bill_Id
where H.Sales_Bill_Id = @Sales_Bill_Id::bigint;

select D.Sales_Bill_Detail_Id, D.Product_Details_Id, isnull(V.ItemCode, '') as ItemCode, V.Product_Details_Code,
       V.Product_Details_Description, isnull(D.Category_Id, V.Category_Id) as Category_Id, isnull(V.Category_Description, '') as Category_Description,
       isnull(BR.Brand, '') as Brand, isnull(V.PHSNCode, '') as PHSNCode, isnull(V.CheckBoxSerialNo, 'N') as CheckBoxSerialNo,
       D.UOM_Id, isnull(SU.UOM_Description, '') as UOM_Description, D.Pri_UomId, isnull(PU.UOM_Description, '') as PUOM_Description,
       D.Act_UOM, isnull(AU.UOM_Description, '') as Act_UOMDesc, isnull(D.ConQty, V.ConQty) as ConQty,
       D.Quantity, D.Rate, D.Pri_Qty, D.Pri_Rate, D.Act_Qty, D.Act_Rate, isnull(D.NetRate, 0) as NetRate,
       isnull(D.Purchase_Rate, 0) as Purchase_Rate, isnull(D.Act_PurchaseRate, 0) as Act_PurchaseRate,
       isnull(D.MRP_Rate, 0) as MRP_Rate, isnull(V.MRP_Rate, 0) as MRP_Rate_P, isnull(D.Sales_Rate, 0) as Sales_Rate,
       isnull(D.CST_Percentage, 0) as CST_Percentage, isnull(D.GSTPer, 0) as GSTPer,
       isnull(D.VAT_Percentage, 0) as VAT_Percentage, isnull(D.TaxId, 0) as TaxId, isnull(D.SGSTPer, 0) as SGSTPer, isnull(D.SGSTId, 0) as SGSTId,
       isnull(D.IGSTPer, 0) as IGSTPer, isnull(D.IGSTId, 0) as IGSTId,
       isnull(D.Discount_Percentage, 0) as Discount_Percentage, isnull(D.SalesDiscAmt, 0) as SalesDiscAmt,
       isnull(D.SalesExciseId, 0) as SalesExciseId, isnull(EX.Customer_Name, '') as SalesExcise_Duty, isnull(D.SalesExcisePer, 0) as SalesExcisePer,
       isnull(D.Amount, 0) as Amount, isnull(D.ProcRate, 0) as ProcRate, isnull(D.ProcRateinAED, 0) as ProcRateinAED,
       isnull(D.OtherDesc, '') as OtherDesc, isnull(D.Delivery_Chellan_Id, 0) as Delivery_Chellan_Id,
       isnull((select DC.Delivery_Chellan_No from ELMEVEX_Delivery_Chellan_Header as DC where DC.Delivery_Chellan_Id = D.Delivery_Chellan_Id), 0) as Delivery_Chellan_No,
       isnull(D.Delivery_Chellan_Detail_Id, 0) as Delivery_Chellan_Detail_Id, isnull(D.Order_Id, 0) as Order_Id, '' as Order_No,
       isnull(D.Order_Dtl_ID, 0) as Order_Dtl_ID, isnull(D.SO_Dtl_Id, 0) as SO_Dtl_Id, 0 as Order_Qty,
       isnull(D.PIId, 0) as PIId, isnull(D.PI_Detail_Id, 0) as PI_Detail_Id,
       isnull((select P.Quotation_No::text from ELMEVEX_ProformaInvoice_Header as P where P.Quotation_Id = D.PIId), '') as Quotation_No,
       0 as Update_DN_Qty, 0 as AlreadyBilledQty, 0 as BalanceQty, H.CBranch_Id as Branch_Id,
       D.Sec_SoldQty, D.Pri_ReturnedRate
from ELMEVEX_Sales_Bill_Detail as D
join ELMEVEX_Sales_Bill_Header as H on H.Sales_Bill_Id = D.Sales_Bill_Id
left join ELMEVEX_View_Product_Details_Master as V on V.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_Brand_MST as BR on BR.Brand_Id = V.Brand_Id
left join ELMEVEX_UOM_MST as SU on SU.UOM_Id = D.UOM_Id
left join ELMEVEX_UOM_MST as PU on PU.UOM_Id = D.Pri_UomId
left join ELMEVEX_UOM_MST as AU on AU.UOM_Id = D.Act_UOM
left join ELMEVEX_CUSTOMER_MST as EX on EX.Customer_Id = D.SalesExciseId
where D.Sales_Bill_Id = @Sales_Bill_Id::bigint
order by D.Sales_Bill_Detail_Id;

-- The serials go back unchanged when the bill is saved again (OpType Edit keeps them linked to it).
select SerialId, ProductId, SerialNo, BranchId, Type, to_char(SerialDate, 'YYYY-MM-DD') as SerialDate,
       to_char(ExpiryDate, 'YYYY-MM-DD') as ExpiryDate, Sales_Bill_Id, 'Edit' as OpType from TblSerialNoHdr
where Sales_Bill_Id = @Sales_Bill_Id::bigint order by SerialId
