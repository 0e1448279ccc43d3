-- Products for the product master print (report ProductDetailsMasterPrint): @STRCOND narrows them
-- (" and Product_Details_Id = <id>", or "" for all).
select V.Product_Details_Id, V.Product_Details_Description, V.Product_Details_Code, V.Category_Id, V.Category_Description,
       V.UOM_Id, V.UOM_Description, V.Tax_Id, V.Tax_Description, V.Tax_Percentage, V.Brand_Id, coalesce(B.Brand, '') as Brand,
       V.Purchase_Rate, V.Sales_Rate, V.Openning_Balance, V.Purchase_Qty, V.Sales_Qty, V.Qty_On_Hand, V.Active, V.ItemCode,
       V.PHSNCode, V.WarrantyYears, V.WarrantyMonths, V.ConQty, V.SUOM_Description, V.CGSTPer, V.SGSTPer
from ELMEVEX_View_Product_Details_Master as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id = B.Brand_Id
where 1=1 {@STRCOND} order by V.Product_Details_Description
