-- GSTR export (FrmExcelExportGSTR2B cdnr sheet): the credit notes that {@Strcond} picks (CN: company, Return_date range),
-- not cancelled, one row per note and tax rate, of recipients with a GSTIN.
drop table if exists pg_temp.CN2;
create temp table CN2 as
select CN.Return_id, CN.Sales_id, C.Customer_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name, CN.Return_no::text as Invoice_No,
       to_char(CN.Return_date, 'DD-Mon-YYYY') as Return_date, 'C' as DType, coalesce(S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(CN.Net_Amount, 0) as Net_Amount, coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GSTPer,
       sum(coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)) as TaxableValue, 0 as ExciseAmt,
       case when coalesce(CN.IGSTAmt, 0) > 0 and CN.Net_Amount > 250000 then 'B2CL' else 'B2CS' end as UrType,
       row_number() over (partition by CN.Return_id) = 1 as IsFirst
  from tbl_Item_return_customer_header CN
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = CN.Customer_id
  join tbl_Item_return_customer_detail D on D.Return_id = CN.Return_id
  left join StateMst S on S.StateId = C.StateId
 where coalesce(CN.Cancellation, 'N') <> 'Y' {@Strcond}
 group by CN.Return_id, C.Customer_Id, S.StateId, 11;
select count(distinct Customer_Id) as TotalRecipients, count(distinct Sales_id) as Totalinvoice, count(distinct Return_id) as TotalCdrinvoice,
       coalesce(sum(Net_Amount) filter (where IsFirst), 0) as TotalValue, 0 as CessAmount
  from CN2 where GSTNo <> '';
select GSTNo, Customer_Name, Invoice_No, Return_date, DType, PlaceofSupply, 'Regular' as Invoice_Type, Net_Amount, GSTPer, TaxableValue, ExciseAmt
  from CN2 where GSTNo <> '' order by Return_id, GSTPer
