-- GST register (FormVATCSTReport, FormVATPurchaseReport, FormVATSalesReport; VATCSTRegisterReportDS): one row per
-- document of company @Company_Id dated @FromDate..@ToDate. @ReportType: 'VAT / CST Register' the purchase and sales
-- bills, 'Purchase' or 'Sales' one side, 'JV_VATExpenseReport' the journal vouchers debiting a tax ledger
-- (ELMEVEX_TAX_MST.LedgerId). A line's rate is GSTPer (a sale's: VAT_Percentage+SGSTPer+IGSTPer; a journal line: its tax ledger's rate) and its
-- tax Amount*rate/100 (a journal line: the debit itself). Per document: Vat1 = the lowest rate, VatAmount1 = the tax
-- at it; Vat2 = the highest rate above it, VatAmount2 = the tax above the lowest rate; NonTaxAmount = the untaxed
-- value; Total_VatAmount = all tax; TotalAmount = the net amount (a journal: its total debit). Cancelled bills are left out.
with l as (
    select 'P'::text as Side, H.PurId as Id, H.PurNo::text as No, H.PurDate as Dt, H.Supplier_Id as Party,
           coalesce(H.CST_Amount, 0) as CST, coalesce(H.Net_Amount, 0) as Net,
           coalesce(D.GSTPer, 0) as Rate, coalesce(D.Amount, 0) as Amt,
           coalesce(D.Amount, 0) * coalesce(D.GSTPer, 0) / 100 as Tax
      from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId = H.PurId
     where @ReportType in ('VAT / CST Register', 'Purchase') and H.Company_Id = @Company_Id
       and H.PurDate::date between @FromDate and @ToDate
    union all
    select 'S', H.Sales_Bill_Id, coalesce(H.Prefix, '') || H.Sales_Bill_No::text, H.Sales_Bill_Date, H.Customer_Id,
           coalesce(H.CST_Amount, 0), coalesce(H.Net_Amount, 0),
           coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0), coalesce(D.Amount, 0),
           coalesce(D.Amount, 0) * (coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) / 100
      from ELMEVEX_Sales_Bill_Header H join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = H.Sales_Bill_Id
     where @ReportType in ('VAT / CST Register', 'Sales') and H.Company_Id = @Company_Id and coalesce(H.Cancellation, 'N') <> 'Y'
       and H.Sales_Bill_Date::date between @FromDate and @ToDate
    union all
    select 'J', H.JournalId, H.JournalNo::text, H.JournalDate,
           (select C.LedgerId from tbl_Journal_Dtl C where C.JournalId = H.JournalId and coalesce(C.CreditAmount, 0) <> 0
             order by C.Sl_No, C.JvDtlId limit 1),
           0, coalesce(H.TotalDebit, 0), coalesce(T.Rate, 0), coalesce(D.DebitAmount, 0),
           case when T.Rate is null then 0 else coalesce(D.DebitAmount, 0) end
      from tbl_Journal_Hdr H join tbl_Journal_Dtl D on D.JournalId = H.JournalId
      left join lateral (select max(X.Tax_Percentage) as Rate from ELMEVEX_TAX_MST X where X.LedgerId = D.LedgerId) T on true
     where @ReportType = 'JV_VATExpenseReport' and H.CompanyId = @Company_Id and coalesce(D.DebitAmount, 0) <> 0
       and H.JournalDate::date between @FromDate and @ToDate
), r as (
    select l.*, min(Rate) filter (where Rate > 0) over (partition by Side, Id) as R1 from l
), g as (
    select Side, Id, No, Dt, Party, max(CST) as CST, max(Net) as Net, coalesce(max(R1), 0) as V1,
           coalesce(sum(Tax) filter (where Rate = R1), 0) as VA1,
           case when max(Rate) > max(R1) then max(Rate) else 0 end as V2,
           coalesce(sum(Tax) filter (where Rate > R1), 0) as VA2,
           coalesce(sum(Amt) filter (where Rate = 0), 0) as NonTax, sum(Tax) as TotTax
      from r group by Side, Id, No, Dt, Party
    having Side <> 'J' or sum(Tax) <> 0
)
select g.No as VoucharNo, g.Id as VoucharID, to_char(g.Dt, 'DD/MM/YYYY') as VoucharDate, C.Customer_Name as PartyName,
       g.Party as PartyID,
       case when Side <> 'S' then round(V1, 2) else 0 end as PurVat1, case when Side <> 'S' then round(V2, 2) else 0 end as PurVat2,
       case when Side <> 'S' then round(VA1, 2) else 0 end as PurVatAmount1, case when Side <> 'S' then round(VA2, 2) else 0 end as PurVatAmount2,
       case when Side <> 'S' then round(NonTax, 2) else 0 end as PurNonTaxAmount,
       case when Side <> 'S' then round(TotTax, 2) else 0 end as PurTotal_VatAmount,
       case when Side = 'S' then round(V1, 2) else 0 end as SalesVat1, case when Side = 'S' then round(V2, 2) else 0 end as SalesVAT2,
       case when Side = 'S' then round(VA1, 2) else 0 end as SalesVATAmount1, case when Side = 'S' then round(VA2, 2) else 0 end as SalesVATAmount2,
       case when Side = 'S' then round(NonTax, 2) else 0 end as SalesNonTaxAmount,
       case when Side = 'S' then round(TotTax, 2) else 0 end as SalesTotal_VatAmount,
       round(g.CST, 2) as CST_Amount, round(g.Net, 2) as TotalAmount
  from g left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = g.Party
 order by g.Dt, g.Side, g.Id
