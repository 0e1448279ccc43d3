-- The printed sales bill's header (FormSalesBill.RDLC_CSTPrint, report InvoiceCSTPrint*): the bill, its customer, its
-- company (C... columns) and its consignee (none kept yet: Consignee_Id 0 prints the customer as the delivery address).
select H.Sales_Bill_Id, H.Sales_Bill_No, to_char(H.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       isnull(H.Order_Reference_No, '') as Order_Reference_No, to_char(H.Order_Reference_Date, 'DD/MM/YYYY') as Order_Reference_Date,
       isnull(H.Department, '') as Department, isnull(H.Total_Amount, 0) as Total_Amount, isnull(H.Discount_Amount, 0) as Discount_Amount,
       isnull(H.VAT_Amount, 0) + isnull(H.SGSTAmt, 0) + isnull(H.IGSTAmt, 0) as VAT_Amount, isnull(H.CST_Amount, 0) as CST_Amount,
       isnull(H.Net_Amount, 0) as Net_Amount, isnull(H.Consignee_Id, 0) as Consignee_Id,
       CU.Customer_Name, isnull(CU.Address1, '') as Address1, isnull(CU.Address2, '') as Address2, isnull(CU.City, '') as City,
       isnull(CU.Zip_Code, '') as Zip_Code, isnull(nullif(CU.GSTNo, ''), isnull(CU.TIN_No, '')) as TIN_No,
       CO.Company_Name, isnull(CO.Address1, '') as CAdd1, isnull(CO.Address2, '') as CAdd2, isnull(CO.City, '') as CCity,
       isnull(CO.Zip_Code, '') as CPin, isnull(CO.Area_Code, '') as CAreaCode, isnull(CO.Phone, '') as CPhone, isnull(CO.Fax, '') as CFax,
       isnull(CO.EmailId, '') as CEmailId, isnull(CO.TIN_No, '') as CTIN_No, isnull(CO.CST, '') as CCST, isnull(CO.TNGST, '') as CTNGST,
       isnull(CO.Banner, '') as Banner, isnull(H.paymentTerms, '') as TermsAndConditions,
       '' as ConsigneeName, '' as ConsigneeAddress1, '' as ConsigneeAddress2, '' as ConsigneeCity, '' as ConsigneePhone, '' as ConsigneeTinNo
from ELMEVEX_Sales_Bill_Header as H
join ELMEVEX_CUSTOMER_MST as CU on CU.Customer_Id = H.Customer_Id
join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = H.Company_Id
where H.Sales_Bill_Id = @Sales_Bill_Id::bigint
