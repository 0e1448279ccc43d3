-- GST export API, GSTR 2A debit notes of registered suppliers (dnr) for FrmExcelExportGSTR2A: the notes that {@Arg1}
-- picks (CN: note date range, company), one row per note and tax rate. result1: suppliers, notes, value and cess.
drop table if exists pg_temp.N2;
create temp table N2 as
select CN.Return_Id, C.Customer_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name, CN.Mr_No::text as Invoice_No,
       to_char(CN.Mr_Date, 'DD-Mon-YYYY') as Mr_Date, 'D' as DType, coalesce(S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(CN.Net_Amount, 0) as Net_Amount, coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GSTPer,
       sum(coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)) as TaxableValue, coalesce(CN.ExciseAmt, 0) as ExciseAmt,
       case when coalesce(CN.IGSTAmt, 0) > 0 and CN.Net_Amount > 250000 then 'B2CL' else 'B2CS' end as UrType,
       row_number() over (partition by CN.Return_Id) = 1 as IsFirst
  from ELMEVEX_MaterialReturn_Header CN
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = CN.Supp_Id
  join ELMEVEX_MaterialReturn_Detail D on D.Return_Id = CN.Return_Id
  left join StateMst S on S.StateId = C.StateId
 where 1 = 1 {@Arg1}
 group by CN.Return_Id, C.Customer_Id, S.StateId, 10;
select count(distinct Customer_Id) as TotalRecipients, count(distinct Return_Id) as TotalDdrinvoice,
       coalesce(sum(Net_Amount) filter (where IsFirst), 0) as TotalValue, coalesce(sum(ExciseAmt) filter (where IsFirst), 0) as CessAmount
  from N2 where GSTNo <> '';
select GSTNo, Customer_Name, Invoice_No, Mr_Date, DType, PlaceofSupply, 'Regular' as Invoice_Type, Net_Amount, GSTPer, TaxableValue, ExciseAmt
  from N2 where GSTNo <> '' order by Return_Id, GSTPer
