-- FormQuotationReport (Quotation Report, Enquiry Tracking): the quotations of company @Company_Id dated @FromDate to
-- @ToDate (of customer @Customer_Id when not 0), one row each: reference, salesman, net amount, approved or not, and the
-- sales orders made from its lines (Order_No; Status 'Ordered') or none yet ('Open'); @Status 'Open' or 'Ordered'
-- keeps those, else all.
select * from (
select QH.Quotation_Id, QH.Quotation_No, to_char(QH.Quotation_Date, 'DD/MM/YYYY') as Quotation_Date, CM.Customer_Name,
       isnull(QH.RefNo, '') as RefNo, isnull(SM.User_Name, '') as SalesMan, isnull(QH.NetAmount, 0) as NetAmount,
       (case when isnull(QH.Approve, 'N') = 'Y' then 'Approved' else 'Not Approved' end)::citext as Approved,
       isnull((select string_agg(distinct SH.Order_No::text, ', ') from ELMEVEX_SalesOrder_Dtl as SD
                 inner join ELMEVEX_SalesOrder_Hdr as SH on SH.Order_Id = SD.Order_Id where SD.Quotation_Id = QH.Quotation_Id), '')::citext as Order_No
  from ELMEVEX_Quotation_Header as QH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = QH.Customer_Id
       left outer join ELMEVEX_User_Mst as SM on SM.User_Id = QH.SalesMan_Id
 where QH.Company_Id = @Company_Id::bigint and QH.Quotation_Date::date between @FromDate::date and @ToDate::date
   and (isnull(@Customer_Id::bigint, 0) = 0 or QH.Customer_Id = @Customer_Id::bigint)) as S
 cross join lateral (select (case when S.Order_No = '' then 'Open' else 'Ordered' end)::citext as Status) as B
 where isnull(@Status::citext, 'All') not in ('Open', 'Ordered') or B.Status = @Status::citext
 order by S.Quotation_No
