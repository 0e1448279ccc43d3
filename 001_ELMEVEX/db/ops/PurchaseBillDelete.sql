-- PurchaseBillDelete (FormPurchaseBillNew, toolbar Delete): removes the bill with its lines (their stock moves go with
-- them) and other charges. The form takes an empty answer as done.
delete from Elmevex_PurchaseBill_Dtl where PurId = @PurId::bigint;
delete from Elmevex_PurchaseBill_OtherCharges where PurId = @PurId::bigint;
delete from Elmevex_PurchaseBill_Hdr where PurId = @PurId::bigint;
select ''
