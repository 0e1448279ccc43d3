-- GST export API, GSTR 1 HSN detail for FrmExcelExportGSTR1 (ShowHSNHyperlink, the HSN Detail tab): the sales bill and
-- credit note lines that {@Arg1} picks (an HSN summary row's PHSNCode, GSTper and UQC, Company_id, the VoucherDate range:
-- GSTR1_HSN's own columns) and {@Arg2} (" and 1=1"), one row per line: the voucher (a credit note's quantity and amounts
-- negative), its party, the line's value (taxable value and taxes) and taxes. Sales_Bill_Id is the bill's id, or the
-- note's for a credit note; the date is yyyy-mm-dd, which the client turns into dd/MM/yyyy.
select VoucherNo, to_char(VoucherDate, 'YYYY-MM-DD') as VoucherDate, Customer_Name, GSTNo, VoucherType, UQC, Sales_Bill_Id, Qty,
       TaxableValue + IGST + CGST + SGST as Net_Amount, TaxableValue, IGST, CGST, SGST, 0 as ExciseAmt
  from GSTR1_HSN
 where {@Arg1} {@Arg2}
 order by VoucherDate, VoucherType desc, Sales_Bill_Id
