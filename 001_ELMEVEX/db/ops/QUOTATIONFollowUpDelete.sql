-- QUOTATIONFollowUpDelete (FormFollowUp): removes one follow-up (its id comes as Sales_Bill_Id); answers its id.
delete from ELMEVEX_CRM_QUOTATION_FOLLOWUP where FOLLOWUP_ID = @Sales_Bill_Id::bigint returning FOLLOWUP_ID
