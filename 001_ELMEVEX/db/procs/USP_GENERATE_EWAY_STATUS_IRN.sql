-- Stores the e-way bill the portal made from a sales bill's IRN (SalesEwayGenerateoldReport, "Irn With E-Way"):
-- EXEC USP_GENERATE_EWAY_STATUS_IRN '<bill id>','<e-way bill no>','<date yyyymmdd>','<valid till yyyymmdd>'.
update TBL_SALES_E_Invoice_E_WAY as SE
   set EwbNo = A.No, EwbDt = A.Dt, EwbValidTill = A.Till, Ewaybilltype = 'WithIRN', EwayCancelStatus = 'N',
       EwayCreateDate = now(), Optype = 'Success'
  from (select @SalesBillId::bigint as Id, @EwbNo::text as No, @EwbDt::text as Dt, @EwbValidTill::text as Till) as A
 where SE.SalesBillId = A.Id and SE.InvType = 'INV'
