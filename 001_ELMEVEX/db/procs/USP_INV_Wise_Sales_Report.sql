-- FormInvReportBillWise (Invoice wise Detail): one row per line of the sales bills that {@StrCond} picks (SBH header:
-- Customer_Id, CBranch_Id, Branch_Id, Company_Id, Type, Sales_Bill_Date), cancelled ones left out: the bill, its
-- customer (GSTIN, state), the item (HSN, unit), quantity, rate, taxable amount (the line's Amount), discount, the
-- integrated / state / central tax of the line (Amount * IGSTPer / SGSTPer / VAT_Percentage / 100), the bill's round off,
-- the line's net (taxable + tax), the sales ledger, the customer's order and the challan it came from; a line with
-- no tax is a bill of supply.
select SBH.Sales_Bill_No as BillNo, SBH.Sales_Bill_Id, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Date, CM.Customer_Name as LedgerName,
       isnull(CM.GSTNo, '') as GSTIN, isnull(CM.State, '') as StateName, P.Product_Details_Description as ItemName,
       isnull(P.PHSNCode, '') as PHSNCode, coalesce(D.Act_Qty, D.Quantity, 0) as Quantity, isnull(U.UOM_Description, '') as UOM,
       coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GSTPer, coalesce(D.Act_Rate, D.Rate, 0) as UnitRate,
       coalesce(D.Amount, 0) as TaxableAmount, coalesce(D.Discount_Percentage, 0) as Discount_Percentage, coalesce(D.SalesDiscAmt, 0) as DisAmount,
       round(coalesce(D.Amount, 0) * coalesce(D.IGSTPer, 0) / 100, 2) as IGSTAmt, round(coalesce(D.Amount, 0) * coalesce(D.SGSTPer, 0) / 100, 2) as SGSTAmt,
       round(coalesce(D.Amount, 0) * coalesce(D.VAT_Percentage, 0) / 100, 2) as CGSTAmt, coalesce(SBH.RoundOffAmt, 0) as RoundOffAmt,
       round(coalesce(D.Amount, 0) * (100 + coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) / 100, 2) as NetAmount,
       isnull(SL.Customer_Name, '') as Sales_Ledger, isnull(SBH.Order_Reference_No, '') as PONO,
       isnull(to_char(SBH.Order_Reference_Date, 'DD/MM/YYYY'), '') as PODATE, isnull(DC.Delivery_Chellan_No::text, '') as DCNO,
       isnull(to_char(DC.Delivery_Chellan_Date, 'DD/MM/YYYY'), '') as DCDATE,
       case when coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) = 0 then 'Yes' else 'No' end as BILLOFSUPPLY
  from ELMEVEX_Sales_Bill_Header as SBH
       join ELMEVEX_Sales_Bill_Detail as D on D.Sales_Bill_Id = SBH.Sales_Bill_Id
       join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left join ELMEVEX_Product_Details_Mst as P on P.Product_Details_Id = D.Product_Details_Id
       left join ELMEVEX_UOM_MST as U on U.UOM_Id = coalesce(D.Act_UOM, D.UOM_Id)
       left join ELMEVEX_CUSTOMER_MST as SL on SL.Customer_Id = SBH.AccLedgerId
       left join ELMEVEX_Delivery_Chellan_Header as DC on DC.Delivery_Chellan_Id = D.Delivery_Chellan_Id
 where isnull(SBH.Cancellation, 'N') <> 'Y' {@StrCond}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No, D.Sales_Bill_Detail_Id
