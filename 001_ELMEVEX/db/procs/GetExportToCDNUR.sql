-- GST export API, GSTR 1 CDNUR (9B) for FrmExcelExportGSTR1: the customer credit notes that {@Arg1} picks (CN: note
-- date range, company) of unregistered recipients (no GSTIN). result1: notes, their value, taxable value and cess;
-- result2: one row per note and tax rate (UR type B2CL, note type C).
select count(distinct CN.Return_id) as TotalCdrinvoice, coalesce(sum(CN.Net_Amount) filter (where CN.First), 0) as TotalValue,
       coalesce(sum(CN.TaxableValue), 0) as TaxableAmount, 0 as CessAmount
  from (select *, row_number() over (partition by Return_id order by GSTPer) = 1 as First from GSTR1_Notes) CN
 where CN.GSTNo = '' {@Arg1};
select 'B2CL' as UrType, CN.Customer_Name, CN.Return_no, CN.Return_id, to_char(CN.Return_date, 'DD-Mon-YYYY') as Return_date,
       'C' as DType, CN.PlaceofSupply, CN.Net_Amount, CN.GSTPer, CN.TaxableValue, 0 as ExciseAmt
  from GSTR1_Notes CN
 where CN.GSTNo = '' {@Arg1}
 order by CN.Return_date, CN.Return_id, CN.GSTPer
