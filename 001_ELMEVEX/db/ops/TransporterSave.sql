-- TransporterSave hook (FormTransporterMaster.Save): a new or edited transporter may not take the name of another one.
-- The answer must not start with a number (the form takes Val(answer) <> 0 as the saved id); it shows 50001 as a duplicate.
select 'Error 50001: Same Transporter Already Exists'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Transporter_Mst where Transport_Name = @Transport_Name::citext and Trans_Id <> @Trans_Id::bigint);
