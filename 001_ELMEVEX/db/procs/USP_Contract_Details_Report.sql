-- FormContractDetailsreport (Contract Details Report, FormContractDetailsreport.rdlc): the active contracts of company
-- @Company_Id, of customer @Customer_Id (0: every customer), that run on some day from @FromDate to @ToDate, with the
-- days left to their end (negative: expired) as of @ToDate.
select C.Contract_No, to_char(C.Contract_date, 'DD/MM/YYYY') as Contract_Date, CM.Customer_Name,
       isnull(C.Contract_Detail_No, '') as Contract_Detail_No, to_char(C.Contract_from_date, 'DD/MM/YYYY') as From_Date,
       to_char(C.Contract_To_date, 'DD/MM/YYYY') as To_Date, C.Contract_Value::numeric(18,2) as Contract_Value,
       (C.Contract_To_date::date - @ToDate::date) as Days_Left
  from ELMEVEX_ContractDetails as C
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = C.Customer_id
 where C.company_id = @Company_Id::bigint and isnull(C.Active, 'Y') = 'Y'
   and (@Customer_Id::bigint = 0 or C.Customer_id = @Customer_Id::bigint)
   and C.Contract_from_date::date <= @ToDate::date and C.Contract_To_date::date >= @FromDate::date
 order by C.Contract_To_date, C.Contract_No
