-- Import_Category_From_Access (Form1, Import Masters): runs for each imported category row; a description that
-- another category has refuses the whole import. The answer must not start with a number.
select 'Category ' || @Category_Description::text || ' Already Exists'
 where exists (select 1 from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Description = @Category_Description::citext)
