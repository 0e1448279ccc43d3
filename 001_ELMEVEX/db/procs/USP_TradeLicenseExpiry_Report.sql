-- Trade License Expiry Status (FormTradeLicenseExpiry): each active company's licence (TR No = Banner, the company
-- master's Issue / Expiry Date) as on @AsOn (yyyy-mm-dd): 'Expired' before @AsOn, 'Expiring' within @Days days,
-- else 'Active'; @Status one of those, or '' for all. Soonest expiry first.
select Company_Name, TR_No, Issue_Date, Expiry_Date, Days_Left, Status from (
    select Company_Name, coalesce(Banner, '') as TR_No, convert_varchar(IssueDate, 103, 10) as Issue_Date,
           convert_varchar(ExpiryDate, 103, 10) as Expiry_Date, (ExpiryDate::date - @AsOn::date) as Days_Left,
           case when ExpiryDate::date < @AsOn::date then 'Expired'
                when ExpiryDate::date <= @AsOn::date + @Days::integer then 'Expiring' else 'Active' end::citext as Status,
           ExpiryDate
    from ELMEVEX_COMPANY_MST
    where coalesce(Active, 'Y') = 'Y' and ExpiryDate is not null
) l where @Status::text = '' or Status = @Status::text
order by ExpiryDate, Company_Name
