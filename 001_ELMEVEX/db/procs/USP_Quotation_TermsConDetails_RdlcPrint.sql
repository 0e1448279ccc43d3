-- USP_Quotation_TermsConDetails_RdlcPrint(@Quotation_Id): the terms and conditions of the quotation's company.
select TCD.TermsAndConditions
from ELMEVEX_Quotation_Header as QH
inner join ELMEVEX_TermsAndCondition_Header_MST as TCH on TCH.Company_Id = QH.Company_Id
inner join ELMEVEX_TermsAndCondition_Detail_MST as TCD on TCD.TermsAndCondition_Id = TCH.TermsAndCondition_Id
where QH.Quotation_Id = @Quotation_Id::bigint
order by TCD.Slno
