-- SalesBillSave hook (FormSalesBill.Save): runs for the header (ELMEVEX_Sales_Bill_Header), each line
-- (ELMEVEX_Sales_Bill_Detail), other charge (ELMEVEX_Sales_Bill_OtherCharges) and serial row. An edited bill's
-- header comes first: its old lines and other charges are removed, the rows sent replace them. A new bill's number
-- is settled by the header's insert trigger (the next of its type, fiscal year and company when the one sent is taken);
-- its lines' stock moves (ELMEVEX_Inventory, TransType 3) by the detail table's insert trigger, an edit's old moves go here.
delete from ELMEVEX_Sales_Bill_Detail
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Sales_Bill_OtherCharges
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Inventory
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and TransType = 3 and TransId = @Sales_Bill_Id::bigint
