-- PurchaseBillSave hook (FormPurchaseBillNew.Save): runs for the header (Elmevex_PurchaseBill_Hdr), each line
-- (Elmevex_PurchaseBill_Dtl) and each other charge (Elmevex_PurchaseBill_OtherCharges). An edited bill's header comes
-- first: its old lines (and with them their stock moves) and other charges are removed, the rows sent replace them.
-- A new bill's number, where none was typed, and the stock moves of its lines are given by the tables' triggers.
delete from Elmevex_PurchaseBill_Dtl
 where @TableName::text ilike 'Elmevex_PurchaseBill_Hdr' and lower(@OpType::text) = 'edit' and PurId = @PurId::bigint;
delete from Elmevex_PurchaseBill_OtherCharges
 where @TableName::text ilike 'Elmevex_PurchaseBill_Hdr' and lower(@OpType::text) = 'edit' and PurId = @PurId::bigint
