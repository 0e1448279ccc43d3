-- Pending Receipt Report (FormPendingReceiptReport): the item receipt (GRN) lines not yet billed in full, with the
-- quantity still to bill (received less the purchase bill lines made from the line). {@Strcon} narrows by
-- PH.Company_Id, PH.Branch_Id, PH.Supplier_Id and PO_Receipt_Date. Dates come as dd/mm/yyyy text.
select coalesce(CM.Customer_Name, '') as Customer_Name, PH.Supplier_Id, PH.PO_Receipt_Id, PH.PO_Receipt_No,
       to_char(PH.PO_Receipt_Date, 'DD/MM/YYYY') as PO_Receipt_Date, coalesce(PH.DC_No, '') as DC_No,
       coalesce(to_char(PH.DC_Date, 'DD/MM/YYYY'), '') as Date, PD.Product_Details_Id, PDM.Product_Details_Description,
       coalesce(PD.Received_Quantity, 0) - coalesce(B.Billed, 0) as Qty, coalesce(U.UOM_Description, '') as UOM_Description
from ELMEVEX_PURCHASE_RECEIPT_HEADER as PH
join ELMEVEX_PURCHASE_RECEIPT_DETAIL as PD on PD.PO_Receipt_Id = PH.PO_Receipt_Id
join ELMEVEX_Product_Details_MST as PDM on PDM.Product_Details_Id = PD.Product_Details_Id
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = coalesce(nullif(PD.UOM_Id, 0), PDM.UOM_Id)
left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = PH.Supplier_Id
left outer join (select PO_Receipt_Detail_Id, sum(coalesce(nullif(Quantity, 0), Act_Qty, 0)) as Billed
                 from Elmevex_PurchaseBill_Dtl group by PO_Receipt_Detail_Id) as B on B.PO_Receipt_Detail_Id = PD.PO_Receipt_Detail_Id
where coalesce(PD.Received_Quantity, 0) - coalesce(B.Billed, 0) > 0 {@Strcon}
order by PH.PO_Receipt_Date, PH.PO_Receipt_No, PD.PO_Receipt_Detail_Id
