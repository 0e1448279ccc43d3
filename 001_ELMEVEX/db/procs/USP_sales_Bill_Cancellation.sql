-- USP_sales_Bill_Cancellation @Sales_Bill_Id, @Cancellation, @InvType (SalesEwayGenerateReport, E-Invoice Cancel):
-- once the portal has cancelled the document's IRN, the document itself is cancelled: the sales bill (INV) or the
-- credit note (CRN) or the debit note (DBN).
update ELMEVEX_Sales_Bill_Header set Cancellation = @Cancellation::citext
 where @InvType::citext = 'INV' and Sales_Bill_Id = @Sales_Bill_Id::bigint;
update tbl_Item_return_customer_header set Cancellation = @Cancellation::citext
 where @InvType::citext = 'CRN' and Return_id = @Sales_Bill_Id::bigint;
update ELMEVEX_DEBIT_NOTE_HEADER set Cancellation = @Cancellation::citext
 where @InvType::citext = 'DBN' and Debit_Note_Id = @Sales_Bill_Id::bigint;
select Sales_Bill_Id, Cancellation from ELMEVEX_Sales_Bill_Header where @InvType::citext = 'INV' and Sales_Bill_Id = @Sales_Bill_Id::bigint
union all
select Return_id, Cancellation from tbl_Item_return_customer_header where @InvType::citext = 'CRN' and Return_id = @Sales_Bill_Id::bigint
