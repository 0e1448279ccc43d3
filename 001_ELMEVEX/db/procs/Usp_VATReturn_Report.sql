-- FormVATReturn (VAT Return): the tax of the period, per rate (a sale line's CGST + SGST + IGST %, a purchase line's
-- GSTPer: its CGST and SGST when the bill's state code is the company's, else its IGST), with a total row
-- (Rate null) that is there even when nothing is found. Sales: the bills {@Salescond} picks (H: company, bill date
-- range), cancelled bills left out; purchases: the bills {@Purcond} picks (H: company, bill date). Taxable value =
-- line amount less discount; tax = taxable value x rate. Table 2 holds the totals the report's parameters take:
-- RowNo 1 the purchases (TotalAmt taxable, VATAmt tax); RowNo 2 the journals {@JVcond} picks (company, journal date)
-- that post to a tax ledger (TaxCat CGST/SGST/IGST): VATAmt their net debit to the tax ledgers, TotalAmt their debits
-- to the other ledgers (the expense taxed under reverse charge).
select 'Sales' as Type, X.Rate, sum(X.Taxable) as TotalAmt, round(sum(X.Taxable * X.CGST / 100), 2) as CGSTAmt,
       round(sum(X.Taxable * X.SGST / 100), 2) as SGSTAmt, round(sum(X.Taxable * X.IGST / 100), 2) as IGSTAmt,
       round(sum(X.Taxable * X.Rate / 100), 2) as VATAmt
  from (select coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0) as Taxable, coalesce(D.VAT_Percentage, 0) as CGST,
               coalesce(D.SGSTPer, 0) as SGST, coalesce(D.IGSTPer, 0) as IGST,
               coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as Rate
          from ELMEVEX_Sales_Bill_Header H join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = H.Sales_Bill_Id
         where coalesce(H.Cancellation, 'N') <> 'Y' {@Salescond}) X
 group by rollup (X.Rate) order by X.Rate nulls last;
select 'Purchase' as Type, X.Rate, sum(X.Taxable) as TotalAmt, round(sum(X.Taxable * X.CGST / 100), 2) as CGSTAmt,
       round(sum(X.Taxable * X.SGST / 100), 2) as SGSTAmt, round(sum(X.Taxable * X.IGST / 100), 2) as IGSTAmt,
       round(sum(X.Taxable * X.Rate / 100), 2) as VATAmt
  from (select coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0) as Taxable, coalesce(case when H.StateCode = M.StateCode then D.VAT_Percentage end, 0) as CGST,
               coalesce(case when H.StateCode = M.StateCode then D.SGSTPer end, 0) as SGST, coalesce(case when H.StateCode = M.StateCode then 0 else D.IGSTPer end, 0) as IGST,
               coalesce(D.GSTPer, 0) as Rate
          from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId = H.PurId join ELMEVEX_COMPANY_MST M on M.Company_Id = H.Company_Id
         where 1 = 1 {@Purcond}) X
 group by rollup (X.Rate) order by X.Rate nulls last;
select 1 as RowNo, coalesce(sum(coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0)), 0) as TotalAmt,
       coalesce(round(sum((coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0))
             * coalesce(D.GSTPer, 0) / 100), 2), 0) as VATAmt
  from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId = H.PurId
 where 1 = 1 {@Purcond}
union all
select 2, coalesce(sum(case when L.TaxCat in ('CGST', 'SGST', 'IGST') then 0 else JD.DebitAmount end), 0),
       coalesce(sum(case when L.TaxCat in ('CGST', 'SGST', 'IGST') then JD.DebitAmount - JD.CreditAmount else 0 end), 0)
  from tbl_Journal_Hdr JH
  join tbl_Journal_Dtl JD on JD.JournalId = JH.JournalId
  left join ELMEVEX_CUSTOMER_MST L on L.Customer_Id = JD.LedgerId
 where exists (select 1 from tbl_Journal_Dtl T join ELMEVEX_CUSTOMER_MST TL on TL.Customer_Id = T.LedgerId
                where T.JournalId = JH.JournalId and TL.TaxCat in ('CGST', 'SGST', 'IGST')) {@JVcond}
