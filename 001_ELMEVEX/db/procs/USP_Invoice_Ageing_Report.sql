-- FormInvoiceAgeingReport: the ageing slabs (ELMEVEX_AgeingSlab_MST) of @Slab_Type ('Customer' or 'Supplier') of
-- company @Company_Id; Table1: the open bills of that company dated up to @AsOnDate (yyyymmdd) of ledger @LedgerId
-- (0: all): sales bills not cancelled less receipts and credit notes, or purchase bills less payments and debit notes,
-- each with its age in days on @AsOnDate and the slab it falls in (past the last slab: the last slab's number + 1).
select Slab_No, From_Days, To_Days from ELMEVEX_AgeingSlab_MST
 where Slab_Type = @Slab_Type and Company_Id = @Company_Id::bigint order by Slab_No;
with b as (
    select H.Customer_Id as LedgerId, coalesce(H.Prefix, '') || H.Sales_Bill_No::text as Bill_No, H.Sales_Bill_Date as Bill_Date,
           coalesce(H.Net_Amount, 0) - H.Update_Received_Amount - H.Update_Credit_Note_Amount as Balance
      from ELMEVEX_Sales_Bill_Header H
     where @Slab_Type = 'Customer' and coalesce(H.Cancellation, 'N') <> 'Y' and H.Company_Id = @Company_Id::bigint
    union all
    select H.Supplier_Id, H.PurNo, H.PurDate,
           coalesce(nullif(H.NetAmt, 0), H.Net_Amount, 0) - coalesce(H.Update_Paid_Amt, 0) - coalesce(H.Update_Debit_Note_Amount, 0)
      from Elmevex_PurchaseBill_Hdr H
     where @Slab_Type = 'Supplier' and H.Company_Id = @Company_Id::bigint)
select C.Customer_Name as Party_Name, b.Bill_No, to_char(b.Bill_Date, 'DD/MM/YYYY') as Bill_Date,
       @AsOnDate::date - b.Bill_Date::date as Days, b.Balance,
       coalesce((select S.Slab_No from ELMEVEX_AgeingSlab_MST S where S.Slab_Type = @Slab_Type and S.Company_Id = @Company_Id::bigint
                  and @AsOnDate::date - b.Bill_Date::date between S.From_Days and S.To_Days order by S.Slab_No limit 1),
                (select coalesce(max(S.Slab_No), 0) + 1 from ELMEVEX_AgeingSlab_MST S where S.Slab_Type = @Slab_Type and S.Company_Id = @Company_Id::bigint)) as Slab_No
  from b join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = b.LedgerId
 where b.Balance > 0 and b.Bill_Date::date <= @AsOnDate::date and (@LedgerId::bigint = 0 or b.LedgerId = @LedgerId::bigint)
 order by C.Customer_Name, b.Bill_Date, b.Bill_No
