-- GST export API, GSTR 1 B2CL (5) for FrmExcelExportGSTR1: the sales bills that {@Arg1} picks (SBH: bill date range,
-- company) made inter-state to unregistered recipients (no GSTIN) for more than 2,50,000, taxed, not export invoices.
-- result1: invoices, their value and cess; result2: one row per bill and tax rate.
select count(distinct SBH.Sales_Bill_Id) as Totalinvoice,
       coalesce(sum(SBH.Net_Amount) filter (where SBH.First), 0) as TotalValue, coalesce(sum(SBH.ExciseAmt) filter (where SBH.First), 0) as CessAmount
  from (select *, row_number() over (partition by Sales_Bill_Id order by GSTPer) = 1 as First from GSTR1_Sales) SBH
 where SBH.GSTNo = '' and SBH.InterState and SBH.Net_Amount > 250000 and SBH.InvoiceType <> 'E' and SBH.GSTPer > 0 {@Arg1};
select SBH.Invoice_No, SBH.Sales_Bill_Id, to_char(SBH.Sales_Bill_Date, 'DD-Mon-YYYY') as Sales_Bill_Date, SBH.Net_Amount,
       SBH.PlaceofSupply, SBH.GSTPer, SBH.TaxableValue, SBH.ExciseAmt, '' as E_Commerce_GSTIN
  from GSTR1_Sales SBH
 where SBH.GSTNo = '' and SBH.InterState and SBH.Net_Amount > 250000 and SBH.InvoiceType <> 'E' and SBH.GSTPer > 0 {@Arg1}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_Id, SBH.GSTPer
