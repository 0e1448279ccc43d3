-- Track Product (LedgerPrint, typed DataSet ProductTrackDS): the movements of product @ProductId (0 = any) of company
-- @Company_Id dated @FromDate..@ToDate (yyyy-mm-dd): its opening serials (TblSerialNoHdr Type 'OP', PQty 1), purchase
-- bill lines (PQty) and sales bill lines (SQty, with the bill's serials of the product). @SerialNo (or '') keeps the
-- opening entry of that serial and the sale that took it.
select RType, VoucherNo, VoucherDt, Company_Id, LedgerId, Branch_Id, ProductId, SQty::numeric(18,2) as SQty, PQty::numeric(18,2) as PQty, SerialNo, SerialDate,
       ExpiryDate, Customer_Name, Product_Details_Description, ItemCode
from (
    select 'Opening'::citext as RType, ''::citext as VoucherNo, t.SerialDate as Dt, t.CompanyId as Company_Id,
           0::bigint as LedgerId, t.BranchId as Branch_Id, t.ProductId as ProductId, 0::numeric as SQty, 1::numeric as PQty,
           t.SerialNo as SerialNo, t.SerialDate, t.ExpiryDate, ''::citext as Customer_Name
    from TblSerialNoHdr t
    where t.Type = 'OP' and coalesce(t.CompanyId, 0) in (0, @Company_Id::bigint)
      and (@SerialNo::text = '' or t.SerialNo = @SerialNo::text)
    union all
    select 'Purchase', p.PurNo::citext, p.PurDate, p.Company_Id, p.Supplier_Id, p.Branch_Id, d.Product_Details_Id, 0,
           coalesce(d.Quantity, 0), '', null, null, c.Customer_Name
    from Elmevex_PurchaseBill_Hdr p
    join Elmevex_PurchaseBill_Dtl d on d.PurId = p.PurId
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = p.Supplier_Id
    where p.Company_Id = @Company_Id::bigint and @SerialNo::text = ''
    union all
    select 'Sales', coalesce(s.Prefix, '') || s.Sales_Bill_No, s.Sales_Bill_Date, s.Company_Id, s.Customer_Id, s.Branch_Id,
           d.Product_Details_Id, coalesce(d.Quantity, 0), 0, coalesce(sn.SerialNo, ''), sn.SerialDate, sn.ExpiryDate, c.Customer_Name
    from ELMEVEX_Sales_Bill_Header s
    join ELMEVEX_Sales_Bill_Detail d on d.Sales_Bill_Id = s.Sales_Bill_Id
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = s.Customer_Id
    left join lateral (select string_agg(t.SerialNo, ', ' order by t.SerialNo)::citext as SerialNo, min(t.SerialDate) as SerialDate,
                              min(t.ExpiryDate) as ExpiryDate
                       from TblSerialNoHdr t where t.Sales_Bill_Id = s.Sales_Bill_Id and t.ProductId = d.Product_Details_Id) sn on true
    where s.Company_Id = @Company_Id::bigint
      and (@SerialNo::text = '' or exists (select 1 from TblSerialNoHdr t where t.Sales_Bill_Id = s.Sales_Bill_Id
                                            and t.ProductId = d.Product_Details_Id and t.SerialNo = @SerialNo::text))
) m
join ELMEVEX_Product_Details_MST pd on pd.Product_Details_Id = m.ProductId
cross join lateral (select convert_varchar(m.Dt, 103, 10) as VoucherDt) v
where (@ProductId::bigint = 0 or m.ProductId = @ProductId::bigint)
  and m.Dt::date between @FromDate::date and @ToDate::date
order by m.Dt, case m.RType when 'Opening' then 0 when 'Purchase' then 1 else 2 end, m.VoucherNo
