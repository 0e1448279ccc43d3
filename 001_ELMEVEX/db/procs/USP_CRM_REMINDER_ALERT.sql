-- FormCRMReminderold (CRM > Schedule Reminder; at start for a salesman when ALERTCRM is Y): today's CRM schedules
-- (ELMEVEX_CRM_SCHEDULE, saved by FormCRMCalendarReminder), by their time.
select CUSTOMER_NAME, isnull(CONTACT_PERSON, '') as CONTACT_PERSON, isnull(PHONE, '') as PHONE, isnull(MOBILE, '') as MOBILE,
       isnull(REMARKS, '') as REMARKS, to_char(REMINDER_DATE, 'DD/MM/YYYY') as REMINDER_DATE, isnull(REMINDER_TIME, '') as REMINDER_TIME
  from ELMEVEX_CRM_SCHEDULE
 where REMINDER_DATE::date = current_date
 order by REMINDER_TIME, SCHEDULE_ID
