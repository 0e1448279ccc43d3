-- ProductCategorySave (FormCategoryMaster.Save): a new or edited category may not take the description of another.
-- The answer must not start with a number: the form takes a numeric answer (Val <> 0) as the saved id.
select 'Error 50001: Same Description Already Exists'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Description = @Category_Description::citext and Category_Id <> @Category_Id::bigint)
