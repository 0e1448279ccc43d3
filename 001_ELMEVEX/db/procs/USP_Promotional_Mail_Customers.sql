-- FormPromotionalMail (Load): the active customers of @Company_Id (or common to all companies) that take promotional
-- mail (Promotional = '1'), have a mail id and are not held from mail; with @ZeroSales = 1 (a zero-sales template) only
-- those without an uncancelled sales bill.
select C.Customer_Id, C.Customer_Name, C.EmailId
  from ELMEVEX_CUSTOMER_MST as C
 where C.Promotional = '1' and isnull(C.Active, 'Y') = 'Y' and isnull(C.EmailId, '') <> ''
   and isnull(C.Holdmail_Status, 'N') <> 'Y'
   and (C.Company_Id = @Company_Id::bigint or C.Common = 1)
   and (@ZeroSales::integer = 0 or not exists (select 1 from ELMEVEX_Sales_Bill_Header as SBH
                                                where SBH.Customer_Id = C.Customer_Id and isnull(SBH.Cancellation, 'N') <> 'Y'))
 order by C.Customer_Name
