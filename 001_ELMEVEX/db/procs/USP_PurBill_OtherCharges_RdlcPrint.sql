-- USP_PurBill_OtherCharges_RdlcPrint (@PurId): the other charges of a purchase bill as its print lists them.
select L.Customer_Name as Ledger, O.Amount
from Elmevex_PurchaseBill_OtherCharges as O left join ELMEVEX_CUSTOMER_MST as L on L.Customer_Id = O.LedgerId
where O.PurId = @PurId::bigint order by O.PurOthId
