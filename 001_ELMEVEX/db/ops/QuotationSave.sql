-- QuotationSave hook (FormQuotation): an edited quotation sends all its lines and other charges again,
-- so the ones stored before are dropped when its header comes. The number of a new one: see the
-- trigger ELMEVEX_Quotation_No.
delete from ELMEVEX_Quotation_Detail
where lower(@TableName::text) = 'elmevex_quotation_header' and lower(@OpType::text) = 'edit' and Quotation_Id = @Quotation_Id::bigint;
delete from ELMEVEX_Quotation_OtherCharges
where lower(@TableName::text) = 'elmevex_quotation_header' and lower(@OpType::text) = 'edit' and Quotation_Id = @Quotation_Id::bigint;
