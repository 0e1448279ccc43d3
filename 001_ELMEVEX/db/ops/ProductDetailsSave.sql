-- ProductDetailsSave (FormProductDetails.Save): a new or edited product may not take the description or the
-- item code of another. The answer must not start with a number: the form takes a numeric answer as the saved id.
select 'Error 50001: Same Product Already Exists'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Product_Details_MST
                where Product_Details_Id <> @Product_Details_Id::bigint
                  and (Product_Details_Description = @Product_Details_Description::citext
                       or (coalesce(@ItemCode::text, '') <> '' and ItemCode = @ItemCode::citext)))
