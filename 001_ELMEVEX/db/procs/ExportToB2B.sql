-- GSTR export (FrmExcelExportGSTR2B b2b sheet): the sales bills that {@Strcond} picks (Sbh: company, bill date range),
-- not cancelled, one row per bill and tax rate (CGST + SGST + IGST % of its lines), of recipients with a GSTIN; the
-- summary counts recipients and invoices and sums each bill's value and cess once.
drop table if exists pg_temp.B2;
create temp table B2 as
select SBH.Sales_Bill_Id, C.Customer_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name, SBH.Sales_Bill_No::text as Invoice_No,
       to_char(SBH.Sales_Bill_Date, 'DD-Mon-YYYY') as Sales_Bill_Date, coalesce(SBH.Net_Amount, 0) as Net_Amount,
       coalesce(S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GSTPer,
       sum(coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0)) as TaxableValue, coalesce(SBH.SalesExciseAmt, 0) as ExciseAmt,
       case when coalesce(C.GSTNo, '') <> '' then 'B2B' when coalesce(SBH.IGSTAmt, 0) > 0 and SBH.Net_Amount > 250000 then 'B2CL' else 'B2CS' end as B,
       row_number() over (partition by SBH.Sales_Bill_Id) = 1 as IsFirst
  from ELMEVEX_Sales_Bill_Header SBH
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = SBH.Customer_Id
  join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = SBH.Sales_Bill_Id
  left join StateMst S on S.StateId = coalesce(nullif(SBH.StateId, 0), C.StateId)
 where coalesce(SBH.Cancellation, 'N') <> 'Y' {@Strcond}
 group by SBH.Sales_Bill_Id, C.Customer_Id, S.StateId, 9;
select count(distinct Customer_Id) as TotalRecipients, count(distinct Sales_Bill_Id) as Totalinvoice,
       coalesce(sum(Net_Amount) filter (where IsFirst), 0) as TotalValue, coalesce(sum(ExciseAmt) filter (where IsFirst), 0) as CessAmount
  from B2 where B = 'B2B';
select GSTNo, Customer_Name as Receiver_Name, Invoice_No, Sales_Bill_Date, Net_Amount, PlaceofSupply, 'N' as ReverseCharge, 'Regular' as Invoice_Type,
       '' as E_Commerce_GSTIN, GSTPer, TaxableValue, ExciseAmt
  from B2 where B = 'B2B' order by Sales_Bill_Id, GSTPer
