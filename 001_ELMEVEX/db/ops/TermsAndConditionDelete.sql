-- TermsAndConditionDelete(TermsAndCondition_Id): removes the set and its lines; no answer is success.
delete from ELMEVEX_TermsAndCondition_Detail_MST where TermsAndCondition_Id = @TermsAndCondition_Id::bigint;
delete from ELMEVEX_TermsAndCondition_Header_MST where TermsAndCondition_Id = @TermsAndCondition_Id::bigint
