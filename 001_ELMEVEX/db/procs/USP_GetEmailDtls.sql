-- The mail address the printed bill is offered to (FormSalesBill.RDLC_CSTPrint: the viewer's To): its customer's.
select isnull(C.EmailId, '') as EmailId
from ELMEVEX_Sales_Bill_Header as H join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
where H.Sales_Bill_Id = @Sales_Bill_Id::bigint
