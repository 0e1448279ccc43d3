-- Dispatch Status (FormDispatchStatus): each note of the dispatches of @Company_Id dated @FromDate..@ToDate (yyyy-mm-dd),
-- 'Delivered' once a delivery notification reported it (DC_NFY_ID), else 'Pending'; @Status one of those, or '' for all.
select Dispatch_No, Dispatch_Date, Driver_Name, DC_No, Customer_Name, Qty, Status, Nfy_No, Nfy_Date from (
    select h.Dispatch_No, convert_varchar(h.Dis_Date, 103, 10) as Dispatch_Date, coalesce(dm.Driver_Name, '') as Driver_Name,
           d.DC_No, c.Customer_Name, round(d.Total_Qty, 2) as Qty,
           (case when coalesce(d.DC_NFY_ID, 0) = 0 then 'Pending' else 'Delivered' end)::citext as Status,
           n.Dc_Nfy_No as Nfy_No, convert_varchar(n.Dc_Nfy_Date, 103, 10) as Nfy_Date, h.Dis_Date, d.Dispatch_Dtl_Id
    from ELMEVEX_DISPATCH_ADC_HDR h
    join ELMEVEX_DISPATCH_ADC_DTL d on d.Dispatch_Id = h.Dispatch_Id
    left join ELMEVEX_Driver_Mst dm on dm.Driver_ID = h.UserID
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = d.Customer_ID
    left join ELMEVEX_DELIVERY_NFY_HEADER n on n.Dc_Nfy_Id = d.DC_NFY_ID
    where h.Company_Id = @Company_Id::bigint and h.Dis_Date::date between @FromDate::date and @ToDate::date
) s where @Status::text = '' or Status = @Status::text
order by Dis_Date, Dispatch_No, Dispatch_Dtl_Id
