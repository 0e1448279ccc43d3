-- UserPasswordUpdate(lngUserId, StrPassword, StrPassword1): the user's new password, StrPassword encoded as the login
-- compares it (StrPassword1 is the text typed). No answer is success.
select 'User not found' where not exists (select 1 from ELMEVEX_User_Mst where User_Id = @lngUserId::bigint);
update ELMEVEX_User_Mst set Password = @StrPassword where User_Id = @lngUserId::bigint
