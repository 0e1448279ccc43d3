-- Log in and log out history (LoginHistory): the logins between two dates, of one user (@UserId) or of all (0).
select U.User_Name, C.Company_Name, B.Branch_Name,
       to_char(L.LoginTime, 'DD/MM/YYYY HH24:MI') as LoginTime, to_char(L.LogOutTime, 'DD/MM/YYYY HH24:MI') as LogOutTime
  from TblLoginOut L
  left join ELMEVEX_User_Mst U on U.User_Id = L.UserId
  left join ELMEVEX_COMPANY_MST C on C.Company_Id = L.CompanyId
  left join ELMEVEX_COMPANY_BRANCH B on B.Branch_Id = L.BranchId
 where L.LoginTime::date between @FromDate::date and @ToDate::date
   and (@UserId::bigint = 0 or L.UserId = @UserId::bigint)
 order by L.LoginTime, L.LogId;
