-- EnqQuotationSave hook (FormEnquiryQuotation.Save): an edited or deleted quotation's header comes first; its old
-- product rows go, the rows sent replace them. A confirmed quotation that a sales quotation was made from stays.
select 'A sales quotation was made from this quotation; it can''t be changed.'
 where @TableName::text ilike 'ELMEVEX_CRM_QUOTATION_HEADER' and lower(@OpType::text) in ('edit', 'delete')
   and exists (select 1 from ELMEVEX_Quotation_Header where CRMquoId = @QUOTATION_ID::bigint);
delete from ELMEVEX_CRM_QUOTATION_DETAIL
 where @TableName::text ilike 'ELMEVEX_CRM_QUOTATION_HEADER' and lower(@OpType::text) in ('edit', 'delete') and QUOTATION_ID = @QUOTATION_ID::bigint
