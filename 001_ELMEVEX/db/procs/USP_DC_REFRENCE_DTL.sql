-- USP_DC_REFRENCE_DTL (FormProformaInvoice.GetDCRefDetails, a proforma from delivery challans): the challan's department,
-- its customer PO reference and the customer branch it went to.
select isnull(DC.department, '') as DEPARTMENT_Description, isnull(DC.DC_PO_NO, '') as DC_PO_NO,
       coalesce(DC.DC_PO_Date, DC.Delivery_Chellan_Date) as DC_PO_Date, isnull(BM.Branch_Name, '') as Branch_Name,
       isnull(DC.Branch_Id, 0) as Branch_Id
from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = DC.Branch_Id
where DC.Delivery_Chellan_Id = @Delivery_Chellan_Id::bigint
