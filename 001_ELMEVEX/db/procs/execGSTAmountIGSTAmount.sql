-- Leaves the e-way bill limits of the company for the e-way helps (FormUdateBEwayBillDetails.ExecGSTIGST): its state
-- code and the bill values from which an e-way bill is needed within the state and between states (its parameters).
delete from TempStatecodeID;
delete from ETempGSTAmountValue;
delete from ETempIGSTAmountValue;
insert into TempStatecodeID select coalesce(nullif(StateCode, ''), '0') from ELMEVEX_COMPANY_MST where Company_Id = @Company_id::bigint;
insert into ETempGSTAmountValue select coalesce((select EwayGSTAmount from ELMEVEX_PARAMETERS_MST where Company_Id = @Company_id::bigint
    and Branch_ID in (@branch_id::bigint, 0) order by Branch_ID desc limit 1), 50000);
insert into ETempIGSTAmountValue select coalesce((select EwayIGSTAmount from ELMEVEX_PARAMETERS_MST where Company_Id = @Company_id::bigint
    and Branch_ID in (@branch_id::bigint, 0) order by Branch_ID desc limit 1), 50000);
select StateCode from TempStatecodeID
