-- AccGroupSave hook (FormGroupMaster): a group name may be used once. The form takes an answer whose Val
-- is not 0 as the saved id, so the refusal starts with a word; it shows any answer holding 50001.
select 'Error 50001: Same Group Already Exists'
where lower(@OpType::text) <> 'delete'
  and exists (select 1 from ELMEVEX_ACCGROUP_MST where GroupName = @GroupName::citext and Group_Id <> @Group_Id::bigint);
