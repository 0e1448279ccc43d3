-- FormSalesOrderTracking (Sales Order Tracking), typed DataSet SalesOrderTracking: the sales orders of company @Company_Id
-- dated @FromDate to @ToDate (of customer @Customer_Id when not 0), one row each: the customer's PO reference, the delivery
-- date and the days the order is late (past its delivery date while not all delivered), closed or not, and how far the
-- challans (DCStatus) and the bills not cancelled (InvoiceStatus) made from its lines have taken it: Pending (nothing),
-- Partial or Completed (all its quantity).
select S.Order_Id, S.Order_No, S.Order_Date, S.Customer_Name, S.Cust_PO_Ref, S.Cust_PO_Ref_dt, S.Delivery_Date,
       case when S.Delivered < S.Ordered and S.DueDate < current_date then (current_date - S.DueDate) else 0 end as delaydays,
       S.Closed,
       (case when S.Delivered <= 0 then 'Pending' when S.Delivered < S.Ordered then 'Partial' else 'Completed' end)::citext as DCStatus,
       (case when S.Billed <= 0 then 'Pending' when S.Billed < S.Ordered then 'Partial' else 'Completed' end)::citext as InvoiceStatus
  from (select SH.Order_Id, SH.Order_No, to_char(SH.Order_Date, 'DD/MM/YYYY') as Order_Date, CM.Customer_Name,
               isnull(SH.Cust_PO_Ref, '') as Cust_PO_Ref, isnull(to_char(SH.Cust_PO_Ref_dt, 'DD/MM/YYYY'), '') as Cust_PO_Ref_dt,
               isnull(to_char(SH.Delivery_Date, 'DD/MM/YYYY'), '') as Delivery_Date, SH.Delivery_Date::date as DueDate,
               isnull(SH.SOCancellation, 'N') as Closed,
               (select isnull(sum(SD.PriOrder_Quantity), 0) from ELMEVEX_SalesOrder_Dtl as SD where SD.Order_Id = SH.Order_Id) as Ordered,
               (select isnull(sum(SD.Update_DC_Qty), 0) from ELMEVEX_SalesOrder_Dtl as SD where SD.Order_Id = SH.Order_Id) as Delivered,
               (select isnull(sum(BD.Quantity), 0) from ELMEVEX_SalesOrder_Dtl as SD
                  inner join ELMEVEX_Sales_Bill_Detail as BD on SD.Order_Dtl_ID in (BD.Order_Dtl_ID, BD.SO_Dtl_Id)
                  inner join ELMEVEX_Sales_Bill_Header as BH on BH.Sales_Bill_Id = BD.Sales_Bill_Id and isnull(BH.Cancellation, 'N') <> 'Y'
                 where SD.Order_Id = SH.Order_Id) as Billed
          from ELMEVEX_SalesOrder_Hdr as SH
               left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SH.Customer_Id
         where SH.Company_Id = @Company_Id::bigint and SH.Order_Date::date between @FromDate::date and @ToDate::date
           and (isnull(@Customer_Id::bigint, 0) = 0 or SH.Customer_Id = @Customer_Id::bigint)) as S
 order by S.Order_No
