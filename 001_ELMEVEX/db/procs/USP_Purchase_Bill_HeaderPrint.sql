-- USP_Purchase_Bill_HeaderPrint (@PurId): the purchase bill's header for its print: Table the bill with its supplier
-- and company (numbers, dates, amounts, addresses), Table1 the tax split, Table2 the gross total.
select H.PurId, H.PurNo, convert_varchar(H.PurDate, 103, 10) as PurDate, H.PurInvNo, convert_varchar(H.PurInvDate, 103, 10) as PurInvDate,
       S.Customer_Name, coalesce(S.Address1, '') as Address1, coalesce(S.Address2, '') as Address2, coalesce(S.City, '') as City,
       coalesce(S.Zip_Code, '') as Zip_Code, coalesce(S.Country, '') as Country, coalesce(S.TIN_No, '') as TIN_No,
       coalesce(CM.TIN_No, '') as CTIN_No, coalesce(CM.Area_Code, '') as CAreaCode, coalesce(CM.Phone, '') as CPhone,
       coalesce(CM.Fax, '') as CFax, coalesce(CM.EmailId, '') as CEmailId,
       coalesce(H.DiscAmt, 0) as DiscAmt, coalesce(H.VatAmt, 0) + coalesce(H.SGSTAmt, 0) + coalesce(H.IGSTAmt, 0) as VATAmt,
       coalesce(H.NetAmt, 0) as NetAmt, coalesce(CU.Currency, '') as Currency
from Elmevex_PurchaseBill_Hdr as H
left join ELMEVEX_CUSTOMER_MST as S on S.Customer_Id = H.Supplier_Id
left join ELMEVEX_Company_MST as CM on CM.Company_Id = H.Company_Id
left join CurrencyMaster as CU on CU.CurrencyId = H.CURRENCY_ID
where H.PurId = @PurId::bigint;
select coalesce(VatAmt, 0) as CGSTAmt, coalesce(SGSTAmt, 0) as SGSTAmt, coalesce(IGSTAmt, 0) as IGSTAmt from Elmevex_PurchaseBill_Hdr where PurId = @PurId::bigint;
select coalesce(Total_Amount, 0) as Total_Amount from Elmevex_PurchaseBill_Hdr where PurId = @PurId::bigint
