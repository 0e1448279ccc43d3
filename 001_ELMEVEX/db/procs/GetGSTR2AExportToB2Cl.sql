-- GST export API, GSTR 2A B2CL for FrmExcelExportGSTR2A: as GetGSTR2AExportB2b ({@Arg1} the condition, @Arg2 the
-- company), the bills from suppliers without a GSTIN that are inter-state (IGST) and over 2.5 lakh.
drop table if exists pg_temp.P2;
create temp table P2 as
select PBH.PurId, C.Customer_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name, coalesce(nullif(PBH.PurInvNo, ''), PBH.PurNo) as Invoice_No,
       to_char(PBH.PurInvDate, 'DD-Mon-YYYY') as PurInvDate, coalesce(PBH.Net_Amount, 0) as Net_Amount,
       coalesce(nullif(PBH.PlaceofSupply, ''), S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(D.GSTPer, 0) as GSTPer,
       sum(coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0)) as TaxableValue, coalesce(PBH.ExciseAmt, 0) as ExciseAmt,
       case when coalesce(C.GSTNo, '') <> '' then 'B2B' when coalesce(PBH.IGSTAmt, 0) > 0 and PBH.Net_Amount > 250000 then 'B2CL' else 'B2CS' end as B,
       row_number() over (partition by PBH.PurId) = 1 as IsFirst
  from Elmevex_PurchaseBill_Hdr PBH
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = PBH.Supplier_Id
  join Elmevex_PurchaseBill_Dtl D on D.PurId = PBH.PurId
  left join StateMst S on S.StateId = coalesce(nullif(PBH.StateId, 0), C.StateId)
 where 1 = 1 {@Arg1}
 group by PBH.PurId, C.Customer_Id, S.StateId, 9;
select count(distinct PurId) as Totalinvoice, coalesce(sum(Net_Amount) filter (where IsFirst), 0) as TotalValue,
       coalesce(sum(ExciseAmt) filter (where IsFirst), 0) as CessAmount
  from P2 where B = 'B2CL';
select Invoice_No, PurInvDate, Net_Amount, PlaceofSupply, GSTPer, TaxableValue, ExciseAmt, '' as E_Commerce_GSTIN
  from P2 where B = 'B2CL' order by PurId, GSTPer
