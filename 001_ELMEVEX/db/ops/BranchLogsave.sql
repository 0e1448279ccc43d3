-- Branch log save (FormBranchLog): each save holds a user's whole list, so the user's earlier rows go.
delete from TBl_Branchlog_Dtl
 where UserId = @UserId::bigint and (Saved_At < now() or Branch_Id = @Branch_Id::bigint);
