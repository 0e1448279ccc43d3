-- CustomerSave (FormCustomerMaster.Save): runs for the ledger row (ELMEVEX_CUSTOMER_MST) and each opening bill row
-- (ELMEVEX_OPEN_DTL). The ledger's id is kept for the bill rows (0 = a new ledger: their trigger takes the new id);
-- an edit's bills replace the ledger's old ones, a deleted ledger's go with it. The set_config selects give no rows:
-- only a refusal answers.
-- A ledger may not take another's name (50001) or GSTIN (50002); the answer must not start with a number: the form
-- takes a numeric answer (Val <> 0) as the saved id.
select x from (select set_config('elmevex.customer_id', coalesce(@Customer_Id::text, '0'), true) || set_config('elmevex.open_cleared', 'n', true) as x
                where @TableName::text ilike 'ELMEVEX_CUSTOMER_MST') s where x is null;
delete from ELMEVEX_Customer_Open_Dtl
 where @TableName::text ilike 'ELMEVEX_OPEN_DTL' and lower(@OpType::text) = 'edit'
   and current_setting('elmevex.open_cleared', true) = 'n'
   and CustomerId = nullif(current_setting('elmevex.customer_id', true), '')::bigint;
delete from ELMEVEX_Customer_Open_Dtl
 where @TableName::text ilike 'ELMEVEX_CUSTOMER_MST' and lower(@OpType::text) = 'delete' and CustomerId = @Customer_Id::bigint;
select x from (select set_config('elmevex.open_cleared', 'y', true) as x where @TableName::text ilike 'ELMEVEX_OPEN_DTL') s where x is null;
select case when exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Name = @Customer_Name::citext and Customer_Id <> @Customer_Id::bigint)
            then 'Error 50001: Same Name Already Exists' else 'Error 50002: Same GSTIN Already Exists' end
 where @TableName::text ilike 'ELMEVEX_CUSTOMER_MST' and lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Id <> @Customer_Id::bigint
               and (Customer_Name = @Customer_Name::citext or (coalesce(@GSTNo::text, '') <> '' and GSTNo = @GSTNo::citext)))
