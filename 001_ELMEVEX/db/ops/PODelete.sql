-- PODelete (FormPurchaseOrder): the order with its lines; the form takes "" as done.
delete from ELMEVEX_PO_Detail where PO_Id = @PO_Id::bigint;
delete from ELMEVEX_PO_Header where PO_Id = @PO_Id::bigint;
