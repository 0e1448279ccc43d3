-- The documents of SalesEwayGenerateoldReport's list (Load): @Type INV = the company's sales bills, DC = its delivery
-- challans, dated @FromDate..@ToDate (yyyymmdd), not cancelled; @Generated N = without a live e-way bill, Y = with one.
-- Type (IRN when its e-way bill was made from the e-invoice), number and id, date, customer, order reference, amounts,
-- IRN, e-way bill number, its date and the user who made it.
select * from (
    select 'INV'::text as Type, H.Sales_Bill_Id as Id, coalesce(H.Prefix, '') || H.Sales_Bill_No as DocNo, H.Sales_Bill_Date as DocDate,
           CM.Customer_Name, coalesce(H.Order_Reference_No, '') as PORef, H.Order_Reference_Date as PODate,
           coalesce(H.Total_Amount, 0) as Total, coalesce(H.Discount_Amount, 0) as Disc, coalesce(H.VAT_Amount, 0) as CGST,
           coalesce(H.SGSTAmt, 0) as SGST, coalesce(H.IGSTAmt, 0) as IGST, coalesce(H.Net_Amount, 0) as Net,
           coalesce(SE.Irn, '') as Irn, coalesce(SE.EwbNo, '') as EwbNo, SE.EwayCreateDate, coalesce(U.User_Name, '') as CreatedBy,
           coalesce(SE.Ewaybilltype, '') as Ewaybilltype, coalesce(SE.EwayCancelStatus, 'N') as EwayCancelStatus
      from ELMEVEX_Sales_Bill_Header as H
      left join TBL_SALES_E_Invoice_E_WAY as SE on SE.SalesBillId = H.Sales_Bill_Id and SE.InvType = 'INV'
      left join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = H.Customer_Id
      left join ELMEVEX_User_Mst as U on U.User_Id = SE.EwbCreatedBy
     where @Type::text <> 'DC' and H.Company_Id = @Company_Id::bigint and coalesce(H.Cancellation, 'N') <> 'Y'
       and H.Sales_Bill_Date::date between convert_datetime(@FromDate::text, 112) and convert_datetime(@ToDate::text, 112)
    union all
    select 'DC', H.Delivery_Chellan_Id, coalesce(H.Prefix, '') || H.Delivery_Chellan_No, H.Delivery_Chellan_Date, CM.Customer_Name,
           coalesce(H.DC_PO_NO, ''), H.DC_PO_Date, coalesce(H.Total_Amount, 0), 0, 0, 0, 0, coalesce(H.Total_Amount, 0),
           '', coalesce(SE.EwbNo, ''), SE.EwayCreateDate, coalesce(U.User_Name, ''), coalesce(SE.Ewaybilltype, ''),
           coalesce(SE.EwayCancelStatus, 'N')
      from ELMEVEX_Delivery_Chellan_Header as H
      left join TBL_SALES_E_Invoice_E_WAY as SE on SE.SalesBillId = H.Delivery_Chellan_Id and SE.InvType = 'DC'
      left join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = H.Customer_Id
      left join ELMEVEX_User_Mst as U on U.User_Id = SE.EwbCreatedBy
     where @Type::text = 'DC' and H.Company_Id = @Company_Id::bigint and coalesce(H.Cancellation, 'N') <> 'Y'
       and H.Delivery_Chellan_Date::date between convert_datetime(@FromDate::text, 112) and convert_datetime(@ToDate::text, 112)) as L
 where (@Generated::text = 'Y') = (EwbNo <> '' and EwayCancelStatus <> 'Y')
 order by DocDate, Id
