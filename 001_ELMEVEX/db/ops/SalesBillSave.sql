-- SalesBillSave hook (FormSalesBill.Save): runs for the header (ELMEVEX_Sales_Bill_Header), each line
-- (ELMEVEX_Sales_Bill_Detail), other charge (ELMEVEX_Sales_Bill_OtherCharges) and serial row. An edited bill's
-- header comes first: its old lines and other charges are removed and its serials go back to stock, the rows sent
-- replace them (a serial row, OpType Edit, links a serial of the stock to the bill or adds a new one). A new bill's number
-- is settled by the header's insert trigger (the next of its type, fiscal year and company when the one sent is taken);
-- its lines' stock moves (ELMEVEX_Inventory, TransType 3) by the detail table's insert trigger, an edit's old moves go here.
delete from ELMEVEX_Sales_Bill_Detail
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Sales_Bill_OtherCharges
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Inventory
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and TransType = 3 and TransId = @Sales_Bill_Id::bigint;
update TblSerialNoHdr set Sales_Bill_Id = 0
 where @TableName::text ilike 'ELMEVEX_Sales_Bill_Header' and lower(@OpType::text) = 'edit' and Sales_Bill_Id = @Sales_Bill_Id::bigint
