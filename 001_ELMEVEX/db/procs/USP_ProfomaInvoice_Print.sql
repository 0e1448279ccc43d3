-- The proforma invoice print (FormProformaInvoice.Profoma_Print, @Quotation_Id): one row per line with the invoice
-- header, its company, customer, branch, sales man, the sales bill made from it, currency and totals (the form reads
-- NetAmount of the first row for the words, the Excel export (Exportb2b) the header and totals of the first row);
-- then its lines as the Excel export lists them (GST % the line's CGST + SGST + IGST).
select H.Quotation_Id, H.Quotation_No, to_char(H.Quotation_Date, 'DD/MM/YYYY') as Quotation_Date, H.RefNo, H.Remarks, H.Payment, H.Delivery, H.Tax,
       H.QuoType, H.LpoNo, H.LpoDate, H.PlaceofSupply, H.StateCode, H.Paymode, H.Paydetails,
       CO.Company_Name, CO.Address1 as CompanyAddress1, CO.Address2 as CompanyAddress2, CO.TNGST as CompanyGSTNo,
       C.Customer_Code, C.Customer_Name, C.Address1, C.Address2, C.City, isnull(C.Zip_Code, '') as Zip_Code, C.State, C.Phone, C.GSTNo,
       isnull(SB.Sales_Bill_No, '') as Sales_Bill_No, isnull(SB.Sales_Bill_Date, '') as Sales_Bill_Date,
       isnull(SM.User_Name, '') as RepresentativeName, isnull(BR.Branch_Name, '') as Branch_Name,
       isnull(CU.Currency, '') as Currency, H.EXCHANGE_RATE,
       D.Quotation_Detail_Id, V.ItemCode, V.Product_Details_Code, V.Product_Details_Description, V.PHSNCode,
       isnull(D.OtherDesc, '') as OtherDesc, isnull(U.UOM_Description, '') as UOM_Description,
       D.Quantity, D.Rate, D.DisPer, D.DisAmt, D.GSTPer, D.Vat_Percentage as CGSTPer, D.SGSTPer, D.IGSTPer, D.Amount,
       H.TotalAmount, H.DiscAmt, H.Discount_Amount, H.DutyAmt, H.ExciseAmt, H.VatAmount as CGSTAmt, H.VatAmount as CGST, H.SGSTAmt, H.IGSTAmt, H.OtherChargers,
       H.BillDisc, H.RoundOff, H.RoundOffAmt, H.NetAmount
from ELMEVEX_ProformaInvoice_Header as H
join ELMEVEX_ProformaInvoice_Detail as D on D.Quotation_Id = H.Quotation_Id
left join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = H.Company_Id
left join ELMEVEX_COMPANY_BRANCH as BR on BR.Branch_Id = H.Branch_Id
left join ELMEVEX_User_Mst as SM on SM.User_Id = H.SalesMan_Id
left join lateral (select coalesce(B.Prefix, '') || B.Sales_Bill_No::text as Sales_Bill_No, to_char(B.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date
    from ELMEVEX_Sales_Bill_Header as B join ELMEVEX_Sales_Bill_Detail as BD on BD.Sales_Bill_Id = B.Sales_Bill_Id
    where BD.PIId = H.Quotation_Id order by B.Sales_Bill_Id limit 1) as SB on true
left join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
left join CurrencyMaster as CU on CU.CurrencyId = H.CurrencyId
left join ELMEVEX_View_Product_Details_Master as V on V.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
where H.Quotation_Id = @Quotation_Id::bigint
order by D.Quotation_Detail_Id;
select isnull(D.RefDC_No, '') as DCNO, V.Product_Details_Description, isnull(V.PHSNCode, '') as PHSNCode,
       isnull(U.UOM_Description, '') as UOM_Description, D.Quantity, D.Rate, D.DisPer,
       isnull(D.Vat_Percentage, 0) + isnull(D.SGSTPer, 0) + isnull(D.IGSTPer, 0) as Vat_Percentage, D.Amount
from ELMEVEX_ProformaInvoice_Detail as D
left join ELMEVEX_View_Product_Details_Master as V on V.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.UOM_Id
where D.Quotation_Id = @Quotation_Id::bigint
order by D.Quotation_Detail_Id
