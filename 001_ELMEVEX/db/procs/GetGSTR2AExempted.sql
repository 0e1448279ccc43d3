-- GST export API, GSTR 2A nil-rated inward supplies for FrmExcelExportGSTR2A: the purchase bill lines taxed at 0% of
-- company @Arg1 with supplier invoice dates @Arg2 to @Arg3 (yyyymmdd), inter-state (IGST bills) and intra-state
-- (a bare array: Description, and the amount as Gstper).
select case when coalesce(PBH.IGSTAmt, 0) > 0 then 'Inter-State supplies' else 'Intra-State supplies' end as Description,
       sum(coalesce(D.Amount, 0) - coalesce(D.Discount_Amount, 0)) as Gstper
  from Elmevex_PurchaseBill_Hdr PBH join Elmevex_PurchaseBill_Dtl D on D.PurId = PBH.PurId
 where PBH.Company_Id = @Arg1::bigint and PBH.PurInvDate::date between to_date(@Arg2, 'YYYYMMDD') and to_date(@Arg3, 'YYYYMMDD')
   and coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) = 0
 group by 1 order by 1
