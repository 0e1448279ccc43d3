-- Terms printed under a sales bill (FormSalesBill.RDLC_CSTPrint: up to six lines): the bill's payment terms.
select 'Payment: ' || paymentTerms as TermsAndConditions
from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = @Sales_Bill_Id::bigint and isnull(paymentTerms, '') <> ''
