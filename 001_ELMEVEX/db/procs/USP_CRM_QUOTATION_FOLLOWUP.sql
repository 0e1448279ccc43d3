-- USP_CRM_QUOTATION_FOLLOWUP (FormFollowUp.Load): company @CompanyId's CRM quotations dated @FromDate to @ToDate, of
-- status @Status (P, C, D; empty: all), each with its latest follow-up.
select H.QUOTATION_ID, H.QUOTATION_NO as Quotation_No, to_char(H.QUOTATION_DATE, 'DD/MM/YYYY') as Quotation_Date, H.CUSTOMER_NAME as Customer,
       H.Contact_Person as Contact_Person, coalesce(nullif(H.MOBILE, ''), H.PHONE) as Phone,
       H.NET_AMOUNT as Net_Amount,
       case H.QUOTATION_STATUS when 'C' then 'Confirmed' when 'D' then 'Dropped' else 'Pipeline' end as Status,
       to_char(F.FOLLOWUP_DATE, 'DD/MM/YYYY') as Last_Follow_Up, F.REMARKS as Remarks,
       to_char(F.NEXT_FOLLOWUP_DATE, 'DD/MM/YYYY') as Next_Follow_Up
  from ELMEVEX_CRM_QUOTATION_HEADER H
  left join lateral (select * from ELMEVEX_CRM_QUOTATION_FOLLOWUP F where F.QUOTATION_ID = H.QUOTATION_ID
                      order by F.FOLLOWUP_DATE desc, F.FOLLOWUP_ID desc limit 1) F on true
 where H.Company_Id = @CompanyId::bigint and H.QUOTATION_DATE::date between @FromDate::date and @ToDate::date
   and (coalesce(@Status::text, '') = '' or H.QUOTATION_STATUS = @Status::text)
 order by H.QUOTATION_DATE, H.QUOTATION_NO
