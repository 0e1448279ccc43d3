-- POSave hook (FormPurchaseOrder): an edited order sends all its lines again, so the ones stored before are
-- dropped when its header comes. The number of a new one: see the trigger ELMEVEX_PO_No.
delete from ELMEVEX_PO_Detail
where lower(@TableName::text) = 'elmevex_po_header' and lower(@OpType::text) = 'edit' and PO_Id = @PO_Id::bigint;
