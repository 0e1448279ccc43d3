-- FormCRMCalendarReminder (CRM > Calendar Schedule), Save: a customer's call-back on @ReminderDate at @ReminderTime
-- (hh:mm) for company @CompanyId, branch @BranchId, entered by @UserId; answers the new SCHEDULE_ID.
insert into ELMEVEX_CRM_SCHEDULE (SCHEDULE_ID, COMPANY_ID, BRANCH_ID, CUSTOMER_NAME, CONTACT_PERSON, PHONE, MOBILE, REMARKS,
                                  REMINDER_DATE, REMINDER_TIME, CREATED_BY)
select coalesce(max(SCHEDULE_ID), 0) + 1, @CompanyId::bigint, @BranchId::bigint, @CustomerName, @ContactPerson, @Phone, @Mobile,
       @Remarks, @ReminderDate::date, @ReminderTime, @UserId::bigint
  from ELMEVEX_CRM_SCHEDULE
returning SCHEDULE_ID
