-- USP_DC_REFRENCE_DTL_For_INV (FormSalesBill.GetDCRefDetails, a bill from delivery challans): who ordered and who
-- dispatched the goods of the challan, for the bill made from it.
select isnull(OrderedBy, '') as OrderedBy, isnull(DispatchedBy, '') as DispatchedBy
from ELMEVEX_Delivery_Chellan_Header where Delivery_Chellan_Id = @Delivery_Chellan_Id::bigint
