-- USP_PurchaseBill_Retrive_Edit_GNL (@PurId): the lines of a purchase bill as its print reads them (the
-- BillPayment_Print data table: description, unit, currency, quantity, rate, tax %, discount %, amount).
select P.Product_Details_Description, coalesce(U.UOM_Description, '') as UOM_Description, coalesce(CU.Currency, '') as Currency,
       D.Product_Details_Id, D.Act_UOM as UOM_Id, D.Act_Qty as Quantity, D.Act_Rate as RateinAED,
       coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) as VAT_Percentage, coalesce(D.Discount_Percentage, 0) as Discount_Percentage, D.Amount
from Elmevex_PurchaseBill_Dtl as D
join Elmevex_PurchaseBill_Hdr as H on H.PurId = D.PurId
left join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.Act_UOM
left join CurrencyMaster as CU on CU.CurrencyId = H.CURRENCY_ID
where D.PurId = @PurId::bigint
order by D.Sl_No, D.PurDtlId
