-- Contract Details (FormContractMaster): a contract number already given to another contract of the company is refused.
select 'Error 50001: Contract No already exists' where @OpType::text <> 'Delete' and exists (select 1 from ELMEVEX_ContractDetails
    where company_id = @company_id and Contract_Detail_No = @Contract_Detail_No and contract_ID <> @contract_ID)
