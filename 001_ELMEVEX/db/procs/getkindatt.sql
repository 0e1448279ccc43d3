-- getkindatt(@branch_id): the greeting line of the branch's quotation print ("~" breaks a line).
select coalesce(Greeting, '') as Greeting from ELMEVEX_COMPANY_BRANCH where Branch_Id = @branch_id::bigint
