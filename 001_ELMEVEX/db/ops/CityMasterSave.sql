-- CityMasterSave hook (runs before each ELMEVEX_CITY_MST row is stored): a new or edited city may not take
-- the name of another one. The answer must not start with a number: the form takes Val(answer) <> 0 as the
-- saved id, and shows "Same Description Already Exists" for a non-numeric answer holding 50001.
select 'Error 50001: Same City Name already exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_CITY_MST where City_Name = @City_Name and City_Id <> @City_Id);
