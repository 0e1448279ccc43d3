-- ProformaDelete (FormProformaInvoice): the invoice with its lines and other charges; the form takes "" as done.
delete from ELMEVEX_ProformaInvoice_Detail where Quotation_Id = @Quotation_Id::bigint;
delete from ELMEVEX_ProformaInvoice_OtherCharges where Sales_Bill_Id = @Quotation_Id::bigint;
delete from ELMEVEX_ProformaInvoice_Header where Quotation_Id = @Quotation_Id::bigint;
