-- USP_GetStock: run by the product helps (ExecuteQuery "USP_GetStock") before they read the stock columns of
-- ELMEVEX_View_Product_Details_ForAllTrans. That view reads the stock live, so there is nothing to gather first.
select 0 as Gathered
