-- SalesBillDelete (FormSalesBill.Delete): removes the bill with its lines, other charges, stock moves, e-invoice state and
-- e-way transport details;
-- its serials go back to stock.
-- The form takes an empty answer as done.
delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Sales_Bill_OtherCharges where Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Inventory where TransType = 3 and TransId = @Sales_Bill_Id::bigint;
update TblSerialNoHdr set Sales_Bill_Id = 0 where Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from TBL_SALES_E_Invoice_E_WAY where SalesBillId = @Sales_Bill_Id::bigint;
delete from EwbDtls where Sales_Bill_Id = @Sales_Bill_Id::bigint;
delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = @Sales_Bill_Id::bigint;
select ''
