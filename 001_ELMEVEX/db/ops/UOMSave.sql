-- UOMSave hook (FormUOMMaster): a unit description may be used once. The form takes an answer
-- whose Val is not 0 as the saved id, so the refusal starts with a word; it shows any answer
-- holding 50001 as "Same Description Already Exists".
select 'Error 50001: Same Description Already Exists'
where lower(@OpType::text) <> 'delete'
  and exists (select 1 from ELMEVEX_UOM_MST where UOM_Description = @UOM_Description::citext and UOM_Id <> @UOM_Id::bigint);
