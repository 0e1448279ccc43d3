-- ItemReturnFromCust hook (FormMaterialReturnfromcustomer.Save, credit note): runs for the header
-- (tbl_Item_return_customer_header), each line and each bill reference (tbl_Item_return_customer_BillRef). An edited
-- note loses its stored lines (their stock moves go, the bill lines' returned quantity drops back) and references first;
-- a deleted one loses them too. A line may not take back more than its sales bill line still has.
delete from tbl_Item_return_customer_detail
 where @TableName::text ilike 'tbl_Item_return_customer_header' and lower(@OpType::text) in ('edit', 'delete') and Return_id = @Return_id::bigint;
delete from tbl_Item_return_customer_BillRef
 where @TableName::text ilike 'tbl_Item_return_customer_header' and lower(@OpType::text) in ('edit', 'delete') and Return_id = @Return_id::bigint;
select 'Return Qty Exceeds Sold Qty'
 where @TableName::text ilike 'tbl_Item_return_customer_detail'
   and exists (select 1 from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Detail_Id = @Sales_Bill_Detail_Id::bigint
               and @Return_Qty::numeric > Quantity - Sec_SoldQty);
