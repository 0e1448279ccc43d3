-- ProformaInvoiceSave hook (FormProformaInvoice): an edited invoice sends all its lines and other charges again,
-- so the ones stored before are dropped when its header comes. The number of a new one and the link of its other
-- charges: see the triggers on ELMEVEX_ProformaInvoice_Header and ELMEVEX_ProformaInvoice_OtherCharges.
delete from ELMEVEX_ProformaInvoice_Detail
where lower(@TableName::text) = 'elmevex_proformainvoice_header' and lower(@OpType::text) = 'edit' and Quotation_Id = @Quotation_Id::bigint;
delete from ELMEVEX_ProformaInvoice_OtherCharges
where lower(@TableName::text) = 'elmevex_proformainvoice_header' and lower(@OpType::text) = 'edit' and Sales_Bill_Id = @Quotation_Id::bigint;
