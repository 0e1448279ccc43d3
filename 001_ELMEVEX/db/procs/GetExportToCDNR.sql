-- GST export API, GSTR 1 CDNR (9B) for FrmExcelExportGSTR1: the customer credit notes that {@Arg1} picks (CN: note date
-- range, company) of registered recipients (a GSTIN). result1: recipients, notes, their value (Totalinvoice) and cess;
-- result2: one row per note and tax rate (note type C).
select count(distinct CN.GSTNo) as TotalRecipients, count(distinct CN.Return_id) as TotalCdrinvoice,
       coalesce(sum(CN.Net_Amount) filter (where CN.First), 0) as Totalinvoice, 0 as CessAmount
  from (select *, row_number() over (partition by Return_id order by GSTPer) = 1 as First from GSTR1_Notes) CN
 where CN.GSTNo <> '' {@Arg1};
select CN.GSTNo, CN.Customer_Name, CN.Return_no::text as Invoice_No, CN.Return_id, to_char(CN.Return_date, 'DD-Mon-YYYY') as Return_date,
       'C' as DType, CN.PlaceofSupply, 'Regular' as Invoice_Type, CN.Net_Amount, CN.GSTPer, CN.TaxableValue, 0 as ExciseAmt
  from GSTR1_Notes CN
 where CN.GSTNo <> '' {@Arg1}
 order by CN.Return_date, CN.Return_id, CN.GSTPer
