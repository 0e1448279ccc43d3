-- TermsandConditionSave hook (FormTermsAndConditionMaster.Save): an edited set sends its ticked lines again, so the
-- lines stored before are dropped when its header comes.
delete from ELMEVEX_TermsAndCondition_Detail_MST
 where lower(@TableName::text) = 'elmevex_termsandcondition_header_mst' and lower(@OpType::text) = 'edit'
   and TermsAndCondition_Id = @TermsAndCondition_Id::bigint
