-- FormCRMCalendarReminder (CRM > Calendar Schedule): the schedules of company @CompanyId on @ReminderDate, by time
-- (Table), and the days of that month that hold any (Table1, shown in bold on the calendar).
select SCHEDULE_ID, CUSTOMER_NAME, isnull(CONTACT_PERSON, '') as CONTACT_PERSON, isnull(PHONE, '') as PHONE,
       isnull(MOBILE, '') as MOBILE, isnull(REMARKS, '') as REMARKS, isnull(REMINDER_TIME, '') as REMINDER_TIME
  from ELMEVEX_CRM_SCHEDULE
 where COMPANY_ID = @CompanyId::bigint and REMINDER_DATE::date = @ReminderDate::date
 order by REMINDER_TIME, SCHEDULE_ID;
select distinct REMINDER_DATE::date as REMINDER_DATE
  from ELMEVEX_CRM_SCHEDULE
 where COMPANY_ID = @CompanyId::bigint and date_trunc('month', REMINDER_DATE) = date_trunc('month', @ReminderDate::date)
