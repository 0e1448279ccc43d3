-- FormMaterialReturnfromcustomer.Print (Credit Note): the note's item lines, each with its item's name.
select D.Return_Dtl_Id, D.Return_id, D.Product_Details_Id, P.ItemCode, P.Product_Details_Description, D.Sold_Qty, D.Return_Qty,
       D.Rate, D.DiscAmt, D.GSTPer, D.Amount
  from tbl_Item_return_customer_detail D left join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id = D.Product_Details_Id
 where D.Return_id = @Return_id::bigint order by D.Return_Dtl_Id
