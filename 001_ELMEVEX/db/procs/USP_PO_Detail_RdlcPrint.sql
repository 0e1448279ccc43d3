-- The lines of a purchase order for its print (FormPurchaseOrder.Crystal_Print, @PO_Id; the columns of the
-- typed DataSet PurchaseOrder_Print.USP_PO_Detail_RdlcPrint), in the order they were entered.
select D.PO_Detail_Id, D.PO_Id, D.Product_Details_Id, D.UOM_Id, D.Order_Quantity, D.Rate,
       D.Order_Quantity * D.Rate as Amount, D.CST_Percentage, D.VAT_Percentage, D.Discount_Percentage,
       U.UOM_Description, P.Product_Details_Description, P.Category_Id, C.Category_Description,
       D.Update_Receipt_Quantity, P.ItemCode, D.OtherDesc
from ELMEVEX_PO_Detail as D
inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = D.Product_Details_Id
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
left outer join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id = P.Category_Id
where D.PO_Id = @PO_Id::bigint
order by D.PO_Detail_Id
