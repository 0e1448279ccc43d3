-- The delivery challans a sales bill's lines came from (FormSalesBill.RDLC_CSTPrint): one row per challan, 0 for lines
-- entered directly. More than one row prints the bill's own header; one row may print the challan's branch address.
select distinct isnull(Delivery_Chellan_Id, 0) as RefDC_no
from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id = @Sales_Bill_Id::bigint
