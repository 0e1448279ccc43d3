-- CRMDashboard (CRM > CRM Dashboard): how many cold calls, enquiries, CRM quotations (all, and confirmed: status C) and
-- schedules company @CompanyId has dated from @FromDate to @ToDate.
select Particulars, Total
  from (select 1 as Sl, 'Cold Calls'::citext as Particulars, count(*) as Total from ELMEVEX_CRM_COLD_CALL
         where COMPANY_ID = @CompanyId::bigint and CALL_DATE::date between @FromDate::date and @ToDate::date
        union all
        select 2, 'Enquiries', count(*) from ELMEVEX_CRM_ENQUIRY_HEADER
         where COMPANY_ID = @CompanyId::bigint and ENQUIRY_DATE::date between @FromDate::date and @ToDate::date
        union all
        select 3, 'Quotations', count(*) from ELMEVEX_CRM_QUOTATION_HEADER
         where Company_Id = @CompanyId::bigint and QUOTATION_DATE::date between @FromDate::date and @ToDate::date
        union all
        select 4, 'Quotations Confirmed', count(*) from ELMEVEX_CRM_QUOTATION_HEADER
         where Company_Id = @CompanyId::bigint and QUOTATION_DATE::date between @FromDate::date and @ToDate::date and QUOTATION_STATUS = 'C'
        union all
        select 5, 'Schedules', count(*) from ELMEVEX_CRM_SCHEDULE
         where COMPANY_ID = @CompanyId::bigint and REMINDER_DATE::date between @FromDate::date and @ToDate::date) D
 order by Sl
