-- SuppilerReturnDelete (FormMaterialReturn, Delete): the debit note and its lines go; their triggers take the stock
-- moves back and the purchase bill's debit note amount and returned quantities drop back. Answer "" when done.
delete from ELMEVEX_MaterialReturn_Detail where Return_Id = @SupReturn_Id::bigint;
delete from ELMEVEX_MaterialReturn_Header where Return_Id = @SupReturn_Id::bigint;
select '';
