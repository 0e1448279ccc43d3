-- Item Detail Report (FormMaterialDetailReport, Tag "MaterialReceipt"): each line of the item receipts (GRN), with its
-- supplier, the supplier's DC/invoice no and date, the purchase order it was received against (PO_No 0 when none),
-- the quantity received and its rate. {@StrCon} narrows by PRH.Supplier_Id, POH.PO_No, PRD.PO_Receipt_Id,
-- PRD.Product_Details_Id and PO_Receipt_Date. Dates come as dd/mm/yyyy text, empty when missing.
select PRH.PO_Receipt_No, to_char(PRH.PO_Receipt_Date, 'DD/MM/YYYY') as PO_Receipt_Date, coalesce(PRH.DC_No, '') as DC_No,
       coalesce(to_char(PRH.DC_Date, 'DD/MM/YYYY'), '') as DC_Date, coalesce(POH.PO_No, 0) as PO_No,
       coalesce(to_char(POH.PO_Date, 'DD/MM/YYYY'), '') as PO_Date, PRD.Product_Details_Id, PDM.Product_Details_Description,
       coalesce(PRD.Received_Quantity, 0) as Received_Quantity, coalesce(PRD.Purchase_Rate, 0) as Purchase_Rate,
       (coalesce(PRD.Received_Quantity, 0) * coalesce(PRD.Purchase_Rate, 0))::numeric(18,4) as Amount, coalesce(PRD.RateinAED, 0) as RateinAED,
       coalesce(CM.Customer_Name, '') as Customer_Name
from ELMEVEX_PURCHASE_RECEIPT_HEADER as PRH
join ELMEVEX_PURCHASE_RECEIPT_DETAIL as PRD on PRD.PO_Receipt_Id = PRH.PO_Receipt_Id
join ELMEVEX_Product_Details_MST as PDM on PDM.Product_Details_Id = PRD.Product_Details_Id
left outer join ELMEVEX_PO_Header as POH on POH.PO_Id = PRD.PO_Id
left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = PRH.Supplier_Id
where 1=1 {@StrCon}
order by PRH.PO_Receipt_Date, PRH.PO_Receipt_No, PRD.PO_Receipt_Detail_Id
