-- LoginRet (no parameters): what the splash screen loads for the login window and
-- modCommon.HTMLPageHeader. Four parts, each a one-cell marker result set (TableName) followed by
-- its rows: Company, Branch, FiscalYear, User. A part with no rows leaves only its marker.
select 'Company' as TableName;
select C.Company_Id as CompanyId, C.Company_Name as Company, coalesce(C.Address1, '') as Addr1,
    coalesce(C.Address2, '') as Addr2, '' as Addr3, '' as Area, coalesce(C.City, '') as City,
    coalesce(C.Zip_Code, '') as PinCode, coalesce(C.State, '') as State, coalesce(C.StateCode, '') as StateCode,
    coalesce(C.Country, '') as Country, coalesce(C.TNGST, '') as tngst, coalesce(B.Bank_Name, '') as Bank,
    coalesce(C.Bank_Id, 0) as BankId, coalesce(C.Company_Code, '') as ShCode, coalesce(C.Contact_Person, '') as Contactperson,
    coalesce(C.Banner, '') as Banner, coalesce(C.EmailId, '') as EmailId, coalesce(C.SMTPServer, '') as SMTPServer,
    coalesce(C.SMTPPort, 0) as SMTPPort, coalesce(C.SSLRequired, 'false') as SSLRequired
from ELMEVEX_COMPANY_MST as C left outer join ELMEVEX_BANK_MST as B on B.Bank_Id = C.Bank_Id
where coalesce(C.Active, 'Y') <> 'N'
order by coalesce(C.Default_Company, 'N') desc, C.Company_Name;
select 'Branch' as TableName;
select Branch_Id as Branch_Id, Branch_Name as Branch_Name, Company_Id as Company_Id
from ELMEVEX_COMPANY_BRANCH
where coalesce(Active, 'Y') <> 'N'
order by Company_Id, coalesce(Head_Office, 'N') desc, Branch_Name;
-- The fiscal year of a branch is the FinYear of its parameter row, else of the company row
-- (Branch_ID 0): FinYear 2026 is 2026-2027, 01-Apr-2026 to 31-Mar-2027.
select 'FiscalYear' as TableName;
select P.FinYear || '-' || (P.FinYear + 1) as Fiscal_Year, make_timestamp(P.FinYear, 4, 1, 0, 0, 0) as From_Date,
    make_timestamp(P.FinYear + 1, 3, 31, 0, 0, 0) as To_Date, B.Company_Id as Company_Id, B.Branch_Id as Branch_Id,
    'Y' as Current_Year
from ELMEVEX_COMPANY_BRANCH as B
    join lateral (select FinYear from ELMEVEX_PARAMETERS_MST
        where Company_Id = B.Company_Id and Branch_ID in (B.Branch_Id, 0) and FinYear is not null
        order by Branch_ID desc limit 1) as P on true
where coalesce(B.Active, 'Y') <> 'N'
order by B.Company_Id, B.Branch_Id;
select 'User' as TableName;
select User_Id as User_Id, User_Code as User_Code, User_Name as User_Name
from ELMEVEX_User_Mst
where coalesce(User_Active, 'Y') <> 'N'
order by User_Code;
