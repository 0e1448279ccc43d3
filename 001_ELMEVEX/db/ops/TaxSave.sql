-- TaxSave (FormTaxMaster.Save): a new or edited tax may not take the description of another one.
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Description Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_TAX_MST where Tax_Description = @Tax_Description::citext and Tax_Id <> @Tax_Id::bigint)
