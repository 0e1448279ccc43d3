-- ItemReturnFromCust hook (FormMaterialReturnfromcustomer.Save, credit note): runs for the header
-- (tbl_Item_return_customer_header) and each line. An edited note loses its stored lines first (their stock moves go,
-- the bill lines' returned quantity drops back). A line may not take back more than its sales bill line still has.
delete from tbl_Item_return_customer_detail
 where @TableName::text ilike 'tbl_Item_return_customer_header' and lower(@OpType::text) in ('edit', 'delete') and Return_id = @Return_id::bigint;
select 'Return Qty Exceeds Sold Qty'
 where @TableName::text ilike 'tbl_Item_return_customer_detail'
   and exists (select 1 from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Detail_Id = @Sales_Bill_Detail_Id::bigint
               and @Return_Qty::numeric > Quantity - Sec_SoldQty);
