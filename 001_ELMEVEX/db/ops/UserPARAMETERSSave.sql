-- User Control Center (FormUserControlCenter): each user's row of the company's branch replaces the one stored.
delete from ELMEVEX_USER_PARAMETERS_MST where Company_Id = @Company_Id and Branch_ID = @Branch_ID and User_Id = @User_Id
