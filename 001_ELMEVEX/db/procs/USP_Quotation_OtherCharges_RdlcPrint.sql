-- USP_Quotation_OtherCharges_RdlcPrint(@Quotation_Id): the quotation's other charges, ledger name and amount.
select coalesce(CM.Customer_Name, '') as Ledger, OC.Amount
from ELMEVEX_Quotation_OtherCharges as OC
left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = OC.LedgerId
where OC.Quotation_Id = @Quotation_Id::bigint
order by OC.Quotation_OtherCharges_Id
