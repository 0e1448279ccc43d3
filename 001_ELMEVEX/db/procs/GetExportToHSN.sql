-- GST export API, GSTR 1 HSN summary (12) for FrmExcelExportGSTR1: the sales bill lines that {@Arg1} picks (Sbh: bill
-- date range, company) less the credit note lines that {@Arg2} picks (note date range, company), per HSN code, unit
-- and tax rate. result1: the number of HSN rows (Category_Id); result2: the rows with quantity, value, taxes.
select count(distinct (Sbh.PHSNCode, Sbh.UQC, Sbh.GSTPer)) as Category_Id
  from (select * from GSTR1_HSN Sbh where Sbh.Sales_Bill_Date is not null and {@Arg1}
        union all select * from GSTR1_HSN Sbh where Sbh.Return_date is not null and {@Arg2}) Sbh;
select Sbh.PHSNCode, min(Sbh.Description) as Description, Sbh.UQC, sum(Sbh.Qty) as Qty,
       sum(Sbh.TaxableValue + Sbh.IGST + Sbh.CGST + Sbh.SGST) as Net_Amount, Sbh.GSTPer as GSTPER, sum(Sbh.TaxableValue) as TaxableValue,
       sum(Sbh.IGST) as igst, sum(Sbh.CGST) as cgst, sum(Sbh.SGST) as SGST, 0 as ExciseAmt
  from (select * from GSTR1_HSN Sbh where Sbh.Sales_Bill_Date is not null and {@Arg1}
        union all select * from GSTR1_HSN Sbh where Sbh.Return_date is not null and {@Arg2}) Sbh
 group by Sbh.PHSNCode, Sbh.UQC, Sbh.GSTPer
 order by Sbh.PHSNCode, Sbh.UQC, Sbh.GSTPer
