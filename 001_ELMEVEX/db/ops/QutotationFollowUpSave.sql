-- QutotationFollowUpSave hook (FormFollowUp): the quotation followed up takes the status the follow-up leaves it in.
update ELMEVEX_CRM_QUOTATION_HEADER set QUOTATION_STATUS = @QUOTATION_STATUS::text
 where @TableName::text ilike 'ELMEVEX_CRM_QUOTATION_FOLLOWUP' and QUOTATION_ID = @QUOTATION_ID::bigint
