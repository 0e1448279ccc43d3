-- The e-way bill number to cancel of a sales bill or challan ticked in SalesEwayGenerateoldReport (its live e-way bill;
-- only the id is sent, so of a bill and a challan with the same id, the one whose e-way bill was made last).
select EwbNo from TBL_SALES_E_Invoice_E_WAY
 where SalesBillId = @SalesBillId::bigint and coalesce(EwbNo, '') <> '' and coalesce(EwayCancelStatus, 'N') <> 'Y'
 order by coalesce(EwayCreateDate, CreatedDate) desc nulls last
