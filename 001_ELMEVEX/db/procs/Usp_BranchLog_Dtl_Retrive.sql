-- A user's branch log (FormBranchLog.retriveData): the branches in name order.
select L.Branch_Id, B.Branch_Name
  from TBl_Branchlog_Dtl L join ELMEVEX_COMPANY_BRANCH B on B.Branch_Id = L.Branch_Id
 where L.UserId = @userID::bigint
 order by B.Branch_Name;
