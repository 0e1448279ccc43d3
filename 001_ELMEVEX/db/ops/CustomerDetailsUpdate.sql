-- CustomerDetailsUpdate (FormCustomerDetailUpdate.Save, Ledger List Detail): the edited ledgers are stored by
-- Customer_Id. As in CustomerSave, a ledger may not take another's name (50001) or GSTIN (50002); the answer must not
-- start with a number.
select case when exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Name = @Customer_Name::citext and Customer_Id <> @Customer_Id::bigint)
            then 'Error 50001: Same Name Already Exists' else 'Error 50002: Same GSTIN Already Exists' end
 where exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Id <> @Customer_Id::bigint
               and (Customer_Name = @Customer_Name::citext or (coalesce(@GSTNo::text, '') <> '' and GSTNo = @GSTNo::citext)))
