-- BankSave hook (FormBankMaster.Save): a new or edited bank may not take the name of another one, and a bank that
-- a company names may not be deleted. The answer must not start with a number: the form takes Val(answer) <> 0 as
-- the saved id; it shows "Same  Name Already Exists" for an answer holding 50001 (any refused delete shows
-- Global_Delete_Transaction_Found_Message).
select 'Error 50001: Same Bank Name Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_BANK_MST where Bank_Name = @Bank_Name and Bank_Id <> @Bank_Id)
union all
select 'Error: the bank is used by a company'
 where lower(@OpType) = 'delete'
   and exists (select 1 from ELMEVEX_COMPANY_MST where Bank_Id = @Bank_Id)
