-- The proforma invoice print (FormProformaInvoice.Profoma_Print, @Quotation_Id): one row per line with the invoice
-- header, its company, customer, currency and totals (the form reads NetAmount of the first row for the words).
select H.Quotation_Id, H.Quotation_No, H.Quotation_Date, H.RefNo, H.Remarks, H.Payment, H.Delivery, H.Tax,
       H.QuoType, H.LpoNo, H.LpoDate, H.PlaceofSupply, H.StateCode, H.Paymode, H.Paydetails,
       CO.Company_Name, CO.Address1 as CompanyAddress1, CO.Address2 as CompanyAddress2, CO.TNGST as CompanyGSTNo,
       C.Customer_Code, C.Customer_Name, C.Address1, C.Address2, C.City, C.State, C.Phone, C.GSTNo,
       isnull(CU.Currency, '') as Currency, H.EXCHANGE_RATE,
       D.Quotation_Detail_Id, V.ItemCode, V.Product_Details_Code, V.Product_Details_Description, V.PHSNCode,
       isnull(D.OtherDesc, '') as OtherDesc, isnull(U.UOM_Description, '') as UOM_Description,
       D.Quantity, D.Rate, D.DisPer, D.DisAmt, D.GSTPer, D.Vat_Percentage as CGSTPer, D.SGSTPer, D.IGSTPer, D.Amount,
       H.TotalAmount, H.DiscAmt, H.DutyAmt, H.VatAmount as CGSTAmt, H.SGSTAmt, H.IGSTAmt, H.OtherChargers,
       H.BillDisc, H.RoundOff, H.RoundOffAmt, H.NetAmount
from ELMEVEX_ProformaInvoice_Header as H
join ELMEVEX_ProformaInvoice_Detail as D on D.Quotation_Id = H.Quotation_Id
left join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = H.Company_Id
left join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
left join CurrencyMaster as CU on CU.CurrencyId = H.CurrencyId
left join ELMEVEX_View_Product_Details_Master as V on V.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
where H.Quotation_Id = @Quotation_Id::bigint
order by D.Quotation_Detail_Id
