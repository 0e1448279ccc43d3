-- QuotationDelete (FormQuotation): the quotation with its lines and other charges; the form takes "" as done.
delete from ELMEVEX_Quotation_Detail where Quotation_Id = @Quotation_Id::bigint;
delete from ELMEVEX_Quotation_OtherCharges where Quotation_Id = @Quotation_Id::bigint;
delete from ELMEVEX_Quotation_Header where Quotation_Id = @Quotation_Id::bigint;
