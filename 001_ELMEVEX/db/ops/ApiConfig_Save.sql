-- API Config (FormApiConfig): one setting per company, branch, bill type and environment.
select 'Error 50001: Api Config already exists' where @OpType::text <> 'Delete' and exists (select 1 from TblApiConfig where CompanyID = @CompanyID
    and BranchID = @BranchID and BillType = @BillType and Productiontype = @Productiontype and AId <> @AId)
