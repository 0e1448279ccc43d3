-- User Control Center (FormUserControlCenter): the users stored for the company's branch.
select Company_Id, Branch_ID, User_Id, Active from ELMEVEX_USER_PARAMETERS_MST where Company_Id = @Company_ID and Branch_ID = @Branch_ID
