-- FrmPriceList (Price List, FrmPriceList.rdlc): the active products of category @Category_Id (0: every category) with
-- their unit, tax and purchase / sales / MRP rates, by category and description.
select P.ItemCode, P.Product_Details_Description, P.Category_Description, P.UOM_Description, P.Tax_Description,
       P.Purchase_Rate::numeric(18,2) as Purchase_Rate, P.Sales_Rate::numeric(18,2) as Sales_Rate,
       P.MRP_Rate::numeric(18,2) as MRP_Rate
  from ELMEVEX_View_Product_Details_Master as P
 where isnull(P.Active, 'Y') = 'Y' and (@Category_Id::bigint = 0 or P.Category_Id = @Category_Id::bigint)
 order by P.Category_Description, P.Product_Details_Description
