-- Company log save (FormCompanyLoginNew): each save holds a user's whole list, so the user's earlier rows go (and a
-- company sent twice is kept once); OpType Delete takes the whole list away.
delete from TBl_Companylog_Dtl
 where UserId = @UserId::bigint
   and (@OpType::text = 'Delete' or Saved_At < now() or Company_Id = @Company_Id::bigint);
