-- USP_SalesBill_OtherCharges_RdlcPrint(@Sales_Bill_Id): the sales bill's other charges, ledger name and amount.
select coalesce(CM.Customer_Name, '') as Ledger, OC.Amount
from ELMEVEX_Sales_Bill_OtherCharges as OC
left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = OC.LedgerId
where OC.Sales_Bill_Id = @Sales_Bill_Id::bigint
order by OC.OtherCharges_Id
