-- PODelete (FormPurchaseOrder): the order with its lines, unless goods were received against it or a bill was made
-- from it; the form takes "" as done.
delete from ELMEVEX_PO_Detail where PO_Id = @PO_Id::bigint
  and not exists (select 1 from ELMEVEX_PO_Detail where PO_Id = @PO_Id::bigint and (Update_Receipt_Quantity > 0 or BilledQty > 0));
delete from ELMEVEX_PO_Header where PO_Id = @PO_Id::bigint
  and not exists (select 1 from ELMEVEX_PO_Detail where PO_Id = @PO_Id::bigint);
select 'Error 50002: Item Receipt / Purchase Bill Raised For This Purchase Order'
where exists (select 1 from ELMEVEX_PO_Header where PO_Id = @PO_Id::bigint);
