-- MOQSave hook (FormMOQ): one MOQ per product in a branch. The form takes an answer whose Val is not 0 as
-- the saved id, so the refusal starts with a word; it shows any answer holding 50001.
select 'Error 50001: MOQ Already Exists For This Product'
where lower(@OpType::text) <> 'delete'
  and exists (select 1 from ELMEVEX_MOQ_Header_MST where Branch_Id = @Branch_Id::bigint and Product = @Product::bigint
                and MOQ_Id <> @MOQ_Id::bigint);
