-- FormDCReportBillWise.PaymentReceiptDetails_Report (Tag PaymentReceiptDetails, PaymentReceiptDetails.rdlc): the receipts
-- of the company that {@StrCond} picks (PRH = receipt header: Type, Payment_Receipt_Date, and Customer_Id, the customer
-- ledger its bill rows credit), one row each; the client fills SalesBillNo from USP_RetSalesBillNo_PaymentReceiptDetails_Report.
select PRH.Payment_Receipt_Id, PRH.Payment_Receipt_No, to_char(PRH.Payment_Receipt_Date, 'DD/MM/YYYY') as Payment_Receipt_Date,
       isnull(CM.Customer_Name, '') as Customer_Name, PRH.Mode_Of_Payment, isnull(PRH.Mode_Of_Payment_No, '') as Mode_Of_Payment_No,
       isnull(BK.Customer_Name, '') as Deposit_Bank, PRH.Payment_Receipt_Amount, ''::citext as SalesBillNo, isnull(PRH.Remarks, '') as Remarks
  from (select H.*, (select min(D.LedgerId) from ELMEVEX_Payment_Receipt_Detail D where D.Payment_Receipt_Id = H.Payment_Receipt_Id) as Customer_Id
          from ELMEVEX_PAYMENT_RECEIPT_HEADER H) as PRH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = PRH.Customer_Id
       left outer join ELMEVEX_CUSTOMER_MST as BK on BK.Customer_Id = PRH.Deposit_Bank_Id
 where PRH.Company_Id = @Company_Id::bigint {@StrCond}
 order by PRH.Payment_Receipt_Date, PRH.Payment_Receipt_No
