-- GST export API, GSTR 2A B2CS for FrmExcelExportGSTR2A: the other bills from suppliers without a GSTIN of company
-- @Arg1 with supplier invoice dates @Arg2 to @Arg3 (yyyymmdd), summed per place of supply and rate (a bare array).
select PlaceofSupply, GSTPer, sum(TaxableValue) as TaxableValue, sum(ExciseAmt) filter (where IsFirst) as CessAmount, '' as E_Commerce_GSTIN
  from (select PBH.PurId, C.Customer_Id, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name, coalesce(nullif(PBH.PurInvNo, ''), PBH.PurNo) as Invoice_No,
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
         where 1 = 1 and PBH.Company_Id = @Arg1::bigint and PBH.PurInvDate::date between to_date(@Arg2, 'YYYYMMDD') and to_date(@Arg3, 'YYYYMMDD')
         group by PBH.PurId, C.Customer_Id, S.StateId, 9) P2
 where B = 'B2CS' group by PlaceofSupply, GSTPer order by 1, 2
