-- USP_PURCHASE_RECEIPT_RETRIVE_EDIT_PB (FormPurchaseBillNew.Retrive_Edit_new, purchase invoice "Receipt Against PO"):
-- the totals of the receipt @PO_Receipt_Id picked first (Table) and the lines not yet billed in full (Act_Qty > BilledQty)
-- of the receipts that {@strcond} names (" in (ids)", then "and prd.PO_Receipt_Detail_Id not in (...)" for the lines
-- already in the grid) (Table1), with what bills took of each (IRBilledQty, IRUpdatedQty). A line's GST: its own tax
-- ledgers and rates, or, where the receipt screen left them empty, as that screen shows them: CGST and SGST half the
-- line's GST %, IGST all of it, each the company's tax ledger of that kind and rate.
select Total_Amount, Discount_Amount, VAT_Amount, CST_Amount, Net_Amount, SGSTAmt, IGSTAmt,
       coalesce(StateCode, '') as StateCode, coalesce(StateId, 0) as StateId,
       coalesce(RoundOff, '+') as RoundOff, coalesce(RoundOffAmt, 0) as RoundOffAmt
from ELMEVEX_PURCHASE_RECEIPT_HEADER where PO_Receipt_Id = @PO_Receipt_Id::bigint;
select prd.*, coalesce(TX.Customer_Name, '') as TaxDesc, coalesce(SG.Customer_Name, '') as SGSTLedger, coalesce(IG.Customer_Name, '') as IGSTLedger
from (select H.PO_Receipt_Id, H.PO_Receipt_No, coalesce(PO.PO_No, 0) as PO_No,
             coalesce(P.Category_Description, '') as Category_Description, coalesce(P.Product_Details_Description, '') as Product_Details_Description,
             D.Product_Details_Id, coalesce(B.Brand, '') as Brand, coalesce(P.PHSNCode, '') as PHSNCode, coalesce(D.OtherDesc, '') as OtherDesc,
             coalesce(P.Product_Details_Code, 0) as Product_Details_Code, coalesce(P.ItemCode, '') as ItemCode,
             D.PO_Receipt_Detail_Id, coalesce(D.PO_Detail_Id, 0) as PO_Detail_Id,
             coalesce(U.UOM_Description, '') as UOM_Description, D.UOM_Id, coalesce(SU.UOM_Description, '') as SUOM_Description, coalesce(D.Snd_UomId, 0) as Snd_UomId,
             coalesce(AU.UOM_Description, '') as ActUOM_Description, D.Act_UOM, D.ConQty, D.Act_Qty, D.Act_Rate, D.Purchase_Rate, D.Snd_Rate, D.Act_SalesRate,
             D.RateinAED, D.PriSalesRate, D.SecSalesRate, D.CST_Percentage, D.Discount_Percentage, D.DiscAmt,
             D.ExcisePer, coalesce(EX.Customer_Name, '') as ExciseLedger, coalesce(D.ExciseId, 0) as ExciseId, D.GSTPer,
             coalesce(nullif(D.VAT_Percentage, 0), (D.GSTPer / 2)::numeric(18,4)) as VAT_Percentage, coalesce(nullif(D.SGSTPer, 0), (D.GSTPer / 2)::numeric(18,4)) as SGSTPer,
             coalesce(nullif(D.IGSTPer, 0), D.GSTPer) as IGSTPer,
             coalesce(nullif(D.TaxId, 0), (select min(L.Customer_Id) from ELMEVEX_CUSTOMER_MST as L where L.TaxCat = 'CGST'
                      and L.TaxPer = coalesce(nullif(D.VAT_Percentage, 0), (D.GSTPer / 2)::numeric(18,4)) and (L.Company_Id = H.Company_Id or L.Common = '1')), 0) as TaxId,
             coalesce(nullif(D.SGSTId, 0), (select min(L.Customer_Id) from ELMEVEX_CUSTOMER_MST as L where L.TaxCat = 'SGST'
                      and L.TaxPer = coalesce(nullif(D.SGSTPer, 0), (D.GSTPer / 2)::numeric(18,4)) and (L.Company_Id = H.Company_Id or L.Common = '1')), 0) as SGSTId,
             coalesce(nullif(D.IGSTId, 0), (select min(L.Customer_Id) from ELMEVEX_CUSTOMER_MST as L where L.TaxCat = 'IGST'
                      and L.TaxPer = coalesce(nullif(D.IGSTPer, 0), D.GSTPer) and (L.Company_Id = H.Company_Id or L.Common = '1')), 0) as IGSTId,
             D.Order_Quantity, D.Received_Quantity, D.Snd_RQty, D.Amount,
             coalesce(D.BilledQty, 0) as IRBilledQty, coalesce(D.IRUpdatedQty, 0) as IRUpdatedQty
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
      where D.Act_Qty > coalesce(D.BilledQty, 0) and D.PO_Receipt_Detail_Id in
            (select prd.PO_Receipt_Detail_Id from ELMEVEX_PURCHASE_RECEIPT_DETAIL as prd where prd.PO_Receipt_Id {@strcond})) as prd
left outer join ELMEVEX_CUSTOMER_MST as TX on TX.Customer_Id = prd.TaxId
left outer join ELMEVEX_CUSTOMER_MST as SG on SG.Customer_Id = prd.SGSTId
left outer join ELMEVEX_CUSTOMER_MST as IG on IG.Customer_Id = prd.IGSTId
order by prd.PO_Receipt_Id, prd.PO_Receipt_Detail_Id;
