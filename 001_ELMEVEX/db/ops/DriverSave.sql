-- DriverSave hook (FormDriverMaster.Save): a new or edited driver may not take the name of another one.
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id;
-- it shows any answer holding 50001 as "Same Driver Already Exists".
select 'Error 50001: Same Driver Already Exists'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Driver_Mst where Driver_Name = @Driver_Name::citext and Driver_ID <> @Driver_ID::bigint);
