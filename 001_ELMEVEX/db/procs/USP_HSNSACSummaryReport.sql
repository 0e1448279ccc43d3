-- HSN/SAC summary (FormHSNImportReport, HSNSACSummaryReportDS): the sales bill lines of company @Company_Id dated
-- @FromDate..@ToDate (cancelled bills left out), summed per product HSN/SAC code, type of supply (B2B: the customer
-- has a GSTIN, else B2C) and unit. Taxable = the lines' Amount; central/state/integrated tax = Amount * VAT_Percentage /
-- SGSTPer / IGSTPer / 100; TotalValue = taxable + tax.
select P.PHSNCode, min(P.Product_Details_Description) as Descriptions,
       case when coalesce(trim(C.GSTNo), '') <> '' then 'B2B' else 'B2C' end as TypesOfSupply,
       U.UOM_Description as UQC, round(sum(coalesce(D.Act_Qty, D.Quantity, 0)), 2) as TotalQty,
       round(sum(coalesce(D.Amount, 0) * (100 + coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) / 100), 2) as TotalValue,
       round(sum(coalesce(D.Amount, 0)), 2) as TaxableAmt,
       round(sum(coalesce(D.Amount, 0) * coalesce(D.IGSTPer, 0) / 100), 2) as IntegratedTaxAmt,
       round(sum(coalesce(D.Amount, 0) * coalesce(D.VAT_Percentage, 0) / 100), 2) as CentralTaxAmt,
       round(sum(coalesce(D.Amount, 0) * coalesce(D.SGSTPer, 0) / 100), 2) as StateTaxAmt, 0 as CessAmt,
       round(sum(coalesce(D.Amount, 0) * (coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) / 100), 2) as TotalTaxAmt
  from ELMEVEX_Sales_Bill_Header H
  join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = H.Sales_Bill_Id
  join ELMEVEX_Product_Details_MST P on P.Product_Details_Id = D.Product_Details_Id
  left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Customer_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = coalesce(D.Act_UOM, D.UOM_Id)
 where H.Company_Id = @Company_Id and coalesce(H.Cancellation, 'N') <> 'Y' and H.Sales_Bill_Date::date between @FromDate and @ToDate
 group by P.PHSNCode, 3, U.UOM_Description
 order by P.PHSNCode, 3, U.UOM_Description
