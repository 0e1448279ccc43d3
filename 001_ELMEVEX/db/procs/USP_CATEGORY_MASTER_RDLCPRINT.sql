-- Product categories for the category master print (report ProductCategoryMstPrint): @STRCOND narrows them
-- (" and Category_Id = <id>", or "" for all).
select Category_Id, Category_Code, Category_Description, CHSNCode, Tax_Id, VAT_Percentage, ApplicableForAll, Active,
       Created_By, Created_Date, Modify_By, Modify_Date
from ELMEVEX_PRODUCT_CATEGORY_MST where 1=1 {@STRCOND} order by Category_Code
