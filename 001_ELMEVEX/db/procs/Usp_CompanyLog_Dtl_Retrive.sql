-- A user's company log (FormCompanyLoginNew.retriveData): the companies in name order.
select L.Company_Id, C.Company_Name
  from TBl_Companylog_Dtl L join ELMEVEX_COMPANY_MST C on C.Company_Id = L.Company_Id
 where L.UserId = @userID::bigint
 order by C.Company_Name;
