-- GST export API (stubs/WovenService/PortalGstr1.vb), GSTR 1 B2B (4A, 4B, 6B, 6C) for FrmExcelExportGSTR1: the sales
-- bills that {@Arg1} picks (SBH: bill date range, company) made to registered recipients (a GSTIN), taxed, not
-- export invoices. result1: recipients, invoices, their value and cess; result2: one row per bill and tax rate.
select count(distinct SBH.GSTNo) as TotalRecipients, count(distinct SBH.Sales_Bill_Id) as Totalinvoice,
       coalesce(sum(SBH.Net_Amount) filter (where SBH.First), 0) as TotalValue, coalesce(sum(SBH.ExciseAmt) filter (where SBH.First), 0) as CessAmount
  from (select *, row_number() over (partition by Sales_Bill_Id order by GSTPer) = 1 as First from GSTR1_Sales) SBH
 where SBH.GSTNo <> '' and SBH.InvoiceType <> 'E' and SBH.GSTPer > 0 {@Arg1};
select SBH.GSTNo, SBH.Receiver_Name, SBH.Invoice_No, SBH.Sales_Bill_Id, to_char(SBH.Sales_Bill_Date, 'DD-Mon-YYYY') as Sales_Bill_Date,
       SBH.Net_Amount, SBH.PlaceofSupply, 'N' as ReverseCharge, 'Regular' as Invoice_Type, '' as E_Commerce_GSTIN,
       SBH.GSTPer, SBH.TaxableValue, SBH.ExciseAmt
  from GSTR1_Sales SBH
 where SBH.GSTNo <> '' and SBH.InvoiceType <> 'E' and SBH.GSTPer > 0 {@Arg1}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_Id, SBH.GSTPer
