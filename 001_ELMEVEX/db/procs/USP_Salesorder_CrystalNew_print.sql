-- The sales order print (FormPurchaseOrder1.Exportb2b, @Order_Id): the order header with its company, customer,
-- delivery branch and totals (first table), then its lines (second table), as the sheet is filled from them.
select CO.Company_Name, C.Customer_Name, isnull(C.Address1, '') as Address1, isnull(C.Address2, '') as Address3,
       isnull(C.City, '') as City, isnull(C.Zip_Code, '') as Zip_Code, isnull(C.State, '') as State,
       isnull(C.GSTNo, '') as GSTNO, isnull(C.Phone, '') as Phone, isnull(C.EmailId, '') as EmailId,
       H.prefix_order_no as ORDER_NO, to_char(H.Order_Date, 'DD/MM/YYYY') as ORDER_DATE, isnull(H.Cust_PO_Ref, '') as Cust_PO_Ref,
       isnull(to_char(H.Cust_PO_Ref_dt, 'DD/MM/YYYY'), '') as Cust_PO_Ref_dt,
       isnull(to_char(H.Delivery_Date, 'DD/MM/YYYY'), '') as DELIVERY_DATE, isnull(B.Branch_Name, '') as BRANCH_NAME,
       H.Total_Amount as TOTAL_AMOUNT, H.Discount_Amount as DISCOUNT_AMOUNT, H.VAT_Amount as VAT_AMOUNT, H.SGSTAmt,
       H.IGSTAmt, H.DutyAmt as ExciseAmt, isnull(H.RoundOff, '+') as RoundOff, H.RoundOffAmt, H.Net_Amount as NET_AMOUNT
from ELMEVEX_SalesOrder_Hdr as H
left join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = H.Company_Id
left join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
left join ELMEVEX_BRANCH_MST as B on B.Branch_Id = H.Branch_Id
where H.Order_Id = @Order_Id::bigint;
select P.Product_Details_Description, isnull(P.PHSNCode, '') as PHSNCode, isnull(U.UOM_Description, '') as UOM_Description,
       D.Order_Qty, D.Rate, D.Discount, D.VAT_Percentage + D.SGSTPer + D.IGSTPer as VAT_Percentage, D.Amount
from ELMEVEX_SalesOrder_Dtl as D
join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = D.Product_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
where D.Order_Id = @Order_Id::bigint
order by D.Order_Dtl_ID
