-- USP_Quotation_Print_Img(@Quotation_Id): the quotation as FormQuotation prints, mails and exports it, one row per line:
-- the header with its customer, company, branch and currency, and the line's product, unit and amounts; then its lines
-- as the Excel export lists them (GST % the line's CGST + SGST + IGST), and the taxable amount that the print shows
-- (the lines that carry tax, less their discount, as text with two decimals).
select QH.Quotation_Id, QH.Quotation_No, convert_varchar(QH.Quotation_Date, 103, 10) as Quotation_Date, QH.Customer_Id,
       coalesce(CM.Customer_Name, '') as Customer_Name, coalesce(CM.Address1, '') as Address1, coalesce(CM.Address2, '') as Address2,
       coalesce(CM.City, '') as City, coalesce(CM.Zip_Code, '') as Zip_Code, coalesce(CM.State, '') as State,
       coalesce(CM.StateCode, '') as StateCode, coalesce(CM.GSTNo, '') as GSTNO, coalesce(CM.PANNo, '') as CustomerPanNo,
       coalesce(CM.EmailId, '') as Email, coalesce(CO.CCEmailId, '') as CCEmailId, coalesce(QH.ContactPerson, '') as QContactPerson,
       coalesce(QH.ContactNo, '') as QContactNo, coalesce(QH.department, '') as department, coalesce(CO.Company_Name, '') as Company_Name,
       coalesce(BR.Branch_Name, '') as Branch_Name, coalesce(CU.Currency, '') as Currency, coalesce(QH.RefNo, '') as RefNo,
       coalesce(QH.Remarks, '') as Remarks, coalesce(QH.Payment, '') as Payment, coalesce(QH.Delivery, '') as Delivery, coalesce(QH.Tax, '') as Tax,
       coalesce(P.Product_Details_Description, '') as Product_Details_Description, coalesce(QD.OtherDesc, '') as OtherDesc,
       coalesce(P.PHSNCode, '') as PHSNCode, coalesce(UM.UOM_Description, '') as UOM_Description, QD.Quantity, QD.Rate, QD.DisPer,
       QD.Vat_Percentage, QD.SGSTPer, QD.IGSTPer, QD.Amount, QH.TotalAmount, QH.Discount_Amount, QH.VatAmount as CGST, QH.SGSTAmt, QH.IGSTAmt,
       QH.ExciseAmt, coalesce(QH.RoundOff, '') as RoundOff, QH.RoundOffAmt, QH.NetAmount
from ELMEVEX_Quotation_Header as QH
inner join ELMEVEX_Quotation_Detail as QD on QD.Quotation_Id = QH.Quotation_Id
left outer join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = QD.Product_Details_Id
left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = QD.UOM_Id
left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = QH.Customer_Id
left outer join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = QH.Company_Id
left outer join ELMEVEX_COMPANY_BRANCH as BR on BR.Branch_Id = QH.Branch_Id
left outer join CurrencyMaster as CU on CU.CurrencyId = QH.CurrencyId
where QH.Quotation_Id = @Quotation_Id::bigint
order by QD.Quotation_Detail_Id;
select coalesce(P.Product_Details_Description, '') as Product_Details_Description, coalesce(P.PHSNCode, '') as PHSNCode,
       coalesce(UM.UOM_Description, '') as UOM_Description, QD.Quantity, QD.Rate, QD.DisPer,
       QD.Vat_Percentage + QD.SGSTPer + QD.IGSTPer as Vat_Percentage, QD.Amount
from ELMEVEX_Quotation_Detail as QD
left outer join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = QD.Product_Details_Id
left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = QD.UOM_Id
where QD.Quotation_Id = @Quotation_Id::bigint
order by QD.Quotation_Detail_Id;
select round(coalesce(sum(QD.Amount - QD.DisAmt), 0), 2)::varchar as taxableamt
from ELMEVEX_Quotation_Detail as QD
where QD.Quotation_Id = @Quotation_Id::bigint and QD.Vat_Percentage + QD.SGSTPer + QD.IGSTPer > 0
