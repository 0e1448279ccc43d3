-- EnquirySave hook (FormEnquiry.Save): an edited or deleted enquiry's header comes first; its old product rows go,
-- the rows sent replace them.
delete from ELMEVEX_CRM_ENQUIRY_DETAIL
 where @TableName::text ilike 'ELMEVEX_CRM_ENQUIRY_HEADER' and lower(@OpType::text) in ('edit', 'delete') and ENQUIRY_ID = @ENQUIRY_ID::bigint
