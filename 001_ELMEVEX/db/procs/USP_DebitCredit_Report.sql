-- Credit & Debit Report (FormDebitCreditReport): the credit notes (customer: amounts against sales bills, and goods
-- returned, not cancelled) and debit notes (supplier: amounts against purchase bills, and goods returned) of @Company_Id
-- dated @FromDate..@ToDate (yyyy-mm-dd), one line per amount note line / goods note; @LedgerId the party (0 = all),
-- @Type 'C' credit notes, 'D' debit notes, else both.
select Type, Note_No, Note_Date, Party, Bill_No, Narration, Amount from (
    select 'Credit Note' as Type, h.Credit_Note_No as Note_No, convert_varchar(h.Credit_Note_Date, 103, 10) as Note_Date,
           c.Customer_Name as Party, coalesce(s.Prefix, '') || s.Sales_Bill_No as Bill_No, d.Narration as Narration,
           round(d.Credit_Note_Amount, 2) as Amount, h.Credit_Note_Date as Dt
    from ELMEVEX_CREDIT_NOTE_HEADER h
    join ELMEVEX_CREDIT_NOTE_DETAIL d on d.Credit_Note_Id = h.Credit_Note_Id
    left join ELMEVEX_Sales_Bill_Header s on s.Sales_Bill_Id = d.Sales_Bill_Id
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = h.Customer_Id
    where @Type::text <> 'D' and h.Company_Id = @Company_Id::bigint
      and h.Credit_Note_Date::date between @FromDate::date and @ToDate::date
      and (@LedgerId::bigint = 0 or h.Customer_Id = @LedgerId::bigint)
    union all
    select 'Debit Note', h.Debit_Note_No, convert_varchar(h.Debit_Note_Date, 103, 10), c.Customer_Name, p.PurNo::citext,
           d.Narration, round(d.Debit_Note_Amount, 2), h.Debit_Note_Date
    from ELMEVEX_DEBIT_NOTE_HEADER h
    join ELMEVEX_DEBIT_NOTE_DETAIL d on d.Debit_Note_Id = h.Debit_Note_Id
    left join Elmevex_PurchaseBill_Hdr p on p.PurId = d.PurId
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = h.Supplier_Id
    where @Type::text <> 'C' and h.Company_Id = @Company_Id::bigint
      and h.Debit_Note_Date::date between @FromDate::date and @ToDate::date
      and (@LedgerId::bigint = 0 or h.Supplier_Id = @LedgerId::bigint)
    union all
    select 'Credit Note (Goods)', r.Return_no, convert_varchar(r.Return_date, 103, 10), c.Customer_Name,
           case when coalesce(r.Sales_id, 0) = 0 then r.OSalesBillNo::citext else coalesce(s.Prefix, '') || s.Sales_Bill_No end,
           coalesce(r.Remarks, ''), round(r.Net_Amount, 2), r.Return_date
    from tbl_Item_return_customer_header r
    left join ELMEVEX_Sales_Bill_Header s on s.Sales_Bill_Id = r.Sales_id
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = r.Customer_id
    where @Type::text <> 'D' and r.company_id = @Company_Id::bigint and coalesce(r.Cancellation, 'N') <> 'Y'
      and r.Return_date::date between @FromDate::date and @ToDate::date
      and (@LedgerId::bigint = 0 or r.Customer_id = @LedgerId::bigint)
    union all
    select 'Debit Note (Goods)', m.Mr_No, convert_varchar(m.Mr_Date, 103, 10), c.Customer_Name,
           case when coalesce(m.PurId, 0) = 0 then m.OPurNo else p.PurNo::citext end, coalesce(m.Remarks, ''), round(m.Net_Amount, 2), m.Mr_Date
    from ELMEVEX_MaterialReturn_Header m
    left join Elmevex_PurchaseBill_Hdr p on p.PurId = m.PurId
    left join ELMEVEX_CUSTOMER_MST c on c.Customer_Id = m.Supp_Id
    where @Type::text <> 'C' and m.Company_Id = @Company_Id::bigint
      and m.Mr_Date::date between @FromDate::date and @ToDate::date
      and (@LedgerId::bigint = 0 or m.Supp_Id = @LedgerId::bigint)
) n order by Dt, Type, Note_No
