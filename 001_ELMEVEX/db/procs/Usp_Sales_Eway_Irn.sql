-- The e-way bill request of an e-invoiced sales bill (SalesEwayGenerateoldReport, "Irn With E-Way"): its IRN and its
-- e-way transport details (EwbDtls).
select SE.Irn, coalesce(E.TransId, '') as TransId, coalesce(E.TransMode, '') as TransMode, coalesce(E.Distance, 0) as Distance,
       coalesce(E.TransDocNo, '') as TransDocNo, coalesce(to_char(E.TransDocDt, 'DD/MM/YYYY'), '') as TransDocDt,
       coalesce(E.VehNo, '') as VehNo, coalesce(E.VehType, '') as VehType
  from TBL_SALES_E_Invoice_E_WAY as SE left join EwbDtls as E on E.Sales_Bill_Id = SE.SalesBillId
 where SE.SalesBillId = @SalesBillId::bigint and SE.InvType = 'INV' and coalesce(SE.Irn, '') <> ''
