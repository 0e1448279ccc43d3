-- BundleMstSave hook (FormBundleMst), run for the bundle row and each product row. An edited bundle's product
-- rows are replaced by the ones sent. A bundle name may be used once; the refusal starts with a word (the form
-- takes an answer whose Val is not 0 as the saved id) and holds 50001, which the form shows.
delete from Tbl_Bundle_Dtl
where @TableName::text = 'Tbl_Bundle_Hdr' and lower(@OpType::text) = 'edit' and Bundle_Id = @Bundle_Id::bigint;
select 'Error 50001: Same Bundle Name Already Exists'
where @TableName::text = 'Tbl_Bundle_Hdr'
  and exists (select 1 from Tbl_Bundle_Hdr where BundleName = @BundleName::citext and Bundle_Id <> @Bundle_Id::bigint);
