-- Bank and reference lines of a printed sales bill (FormSalesBill.RDLC_CSTPrint, @InvId): the bill's bank ledger
-- (name, IFSC, account), the company's PAN, the customer's order reference, the remarks, who made it, the customer code.
select isnull(nullif(B.Bank, ''), isnull(B.Customer_Name, '')) as BankName, isnull(B.IFSCCode, '') as IFSC, isnull(B.AccNo, '') as AccNo,
       isnull(CO.PANNo, '') as PanNo, isnull(H.Order_Reference_No, '') as PONo, to_char(H.Order_Reference_Date, 'DD/MM/YYYY') as PODt,
       isnull(H.Remarks, '') as Remarks, isnull(U.User_Name, '') as UName, isnull(CU.Customer_Code, '') as Customer_Code
from ELMEVEX_Sales_Bill_Header as H
join ELMEVEX_CUSTOMER_MST as CU on CU.Customer_Id = H.Customer_Id
join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = H.Company_Id
left join ELMEVEX_CUSTOMER_MST as B on B.Customer_Id = H.Bank_Id
left join ELMEVEX_USER_MST as U on U.User_Id = H.Created_By
where H.Sales_Bill_Id = @Sales_Bill_Id::bigint
