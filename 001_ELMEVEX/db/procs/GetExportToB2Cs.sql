-- GST export API, GSTR 1 B2CS (7) for FrmExcelExportGSTR1: company @Arg1, bill dates @Arg2 to @Arg3 (yyyymmdd): the
-- taxed sales bills to unregistered recipients (no GSTIN) that are not B2CL (intra-state, or up to 2,50,000), not
-- export invoices, one row per place of supply and tax rate (type OE: not through e-commerce).
select 'OE' as Type, SBH.PlaceofSupply, SBH.GSTPer, sum(SBH.TaxableValue) as TaxableValue,
       sum(case when SBH.First then SBH.ExciseAmt else 0 end) as CessAmount, '' as E_Commerce_GSTIN
  from (select *, row_number() over (partition by Sales_Bill_Id order by GSTPer) = 1 as First from GSTR1_Sales) SBH
 where SBH.GSTNo = '' and not (SBH.InterState and SBH.Net_Amount > 250000) and SBH.InvoiceType <> 'E' and SBH.GSTPer > 0
   and SBH.Company_Id = @Arg1::bigint and SBH.Sales_Bill_Date >= to_date(@Arg2, 'YYYYMMDD') and SBH.Sales_Bill_Date < to_date(@Arg3, 'YYYYMMDD') + 1
 group by SBH.PlaceofSupply, SBH.GSTPer
 order by SBH.PlaceofSupply, SBH.GSTPer
