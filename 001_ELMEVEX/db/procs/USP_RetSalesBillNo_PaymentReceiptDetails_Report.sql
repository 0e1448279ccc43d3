-- FormDCReportBillWise.RetSalesBillNo_PaymentReceiptDetails_Report: the sales bills set against by the receipts that
-- {@StrCond} picks (PRH as in USP_Payment_Receipt_Details_Report), one row per bill row; the client keeps one receipt's.
select PRD.Payment_Receipt_Id, isnull(SBH.Prefix, '') || coalesce(SBH.Sales_Bill_No::text, PRD.Sales_Bill_No) as SalesBillNo
  from ELMEVEX_Payment_Receipt_Detail as PRD
       inner join (select H.*, (select min(D.LedgerId) from ELMEVEX_Payment_Receipt_Detail D where D.Payment_Receipt_Id = H.Payment_Receipt_Id) as Customer_Id
                     from ELMEVEX_PAYMENT_RECEIPT_HEADER H) as PRH on PRH.Payment_Receipt_Id = PRD.Payment_Receipt_Id
       left outer join ELMEVEX_Sales_Bill_Header as SBH on SBH.Sales_Bill_Id = PRD.Sales_Bill_Id
 where isnull(PRD.Sales_Bill_Id, 0) <> 0 {@StrCond}
 order by PRD.Payment_Receipt_Id, PRD.Payment_Receipt_Detail_Id
