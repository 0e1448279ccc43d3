-- USP_SO_REFRENCE_DTL (FormDeliveryChellan.GetSORefDetails): the sales order's department, customer PO reference and the
-- customer branch with its contact, for the delivery challan made from it.
select isnull(SO.depart_name, '') as DEPARTMENT_Description, isnull(SO.depart_id, 0) as depart_id, isnull(SO.Cust_PO_Ref, '') as SOCust_PO_Ref_No,
       isnull(SO.Cust_PO_Ref_dt, SO.Order_Date) as SOCust_PO_Ref_dt, isnull(BM.Branch_Name, '') as Branch_Name,
       isnull(SO.Branch_Id, 0) as Branch_Id, isnull(BM.Contact_Person, '') as Contact_Person, isnull(BM.Phone, '') as Contact_Phone
from ELMEVEX_SalesOrder_Hdr as SO left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = SO.Branch_Id
where SO.Order_Id = @Order_Id::bigint
