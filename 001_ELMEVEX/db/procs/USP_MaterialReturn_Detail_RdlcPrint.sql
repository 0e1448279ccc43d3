-- FormMaterialReturn.Print (Debit Note): the note's item lines, each with its item's name.
select D.Return_Dtl_Id, D.Return_Id, D.Product_Details_Id, P.ItemCode, P.Product_Details_Description, D.Pur_Qty, D.Return_Qty,
       D.Rate, D.DiscAmt, D.GSTPer, D.Amount
  from ELMEVEX_MaterialReturn_Detail D left join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id = D.Product_Details_Id
 where D.Return_Id = @Return_Id::bigint order by D.Return_Dtl_Id
