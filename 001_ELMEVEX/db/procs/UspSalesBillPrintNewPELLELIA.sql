-- UspSalesBillPrintNewPELLELIA(@Sales_Bill_Id): the sales bill as its Crystal layouts print it (FormSalesBill,
-- FormSalesBillPrint, FormCustomSalesPrint), one row per line with the header repeated: the bill, its customer and mail
-- and state (CuStateCode, IGSTApplicable: Intra / Inter) (Email: the bill's, else the customer's; CCEmailId: the company's), its currency, the taxable and non-taxable totals
-- of its lines, and each line's product, quantity, rate, GST and amount. Text columns are never NULL (the forms Trim them).
-- The bill's Excel export (FormSalesBill.Exportb2b) reads from the first table the customer's state, GSTIN and PAN, the PO,
-- cess and round-off, and the consignee (B...: the customer's branch the bill is for, else the customer); then its lines
-- (second table) and its tax by rate (third table).
select H.Sales_Bill_Id, H.Sales_Bill_No, isnull(H.Prefix, '') as Prefix, to_char(H.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date,
       CU.Customer_Name, isnull(CU.Address1, '') as Address1, isnull(CU.Address2, '') as Address2, isnull(CU.City, '') as City,
       isnull(CU.GSTNo, '') as GSTNo, isnull(CU.StateCode, '') as CuStateCode, isnull(H.IGSTApplicable, 'N') as IGSTApplicable,
       isnull(nullif(H.Email, ''), isnull(CU.EmailId, '')) as Email, isnull(CO.CCEmailId, '') as CCEmailId,
       isnull(H.Order_Reference_No, '') as Order_Reference_No, isnull(to_char(H.Order_Reference_Date, 'DD/MM/YYYY'), '') as Order_Reference_Date,
       isnull(H.PayMode, '') as PayMode, isnull(H.Paydetails, '') as Paydetails, isnull(CR.Currency, 'INR') as Currency,
       isnull(CR.CurrencyCode, 'INR') as CurrencyCode, ''::citext as GPAY_NO,
       isnull(H.Total_Amount, 0) as Total_Amount, isnull(H.Discount_Amount, 0) as Discount_Amount, isnull(H.VAT_Amount, 0) as CGSTAmt,
       isnull(H.SGSTAmt, 0) as SGSTAmt, isnull(H.IGSTAmt, 0) as IGSTAmt, isnull(H.Net_Amount, 0) as Net_Amount,
       sum(case when isnull(D.VAT_Percentage, 0) + isnull(D.SGSTPer, 0) + isnull(D.IGSTPer, 0) > 0 then isnull(D.Amount, 0) - isnull(D.SalesDiscAmt, 0) else 0 end) over () as taxableamt,
       sum(case when isnull(D.VAT_Percentage, 0) + isnull(D.SGSTPer, 0) + isnull(D.IGSTPer, 0) > 0 then 0 else isnull(D.Amount, 0) - isnull(D.SalesDiscAmt, 0) end) over () as nontaxableamt,
       row_number() over (order by D.Sales_Bill_Detail_Id) as SNo, isnull(P.ItemCode, '') as ItemCode, P.Product_Details_Description,
       isnull(D.OtherDesc, '') as OtherDesc, isnull(P.PHSNCode, '') as PHSNCode, isnull(U.UOM_Description, '') as UOM_Description,
       D.Act_Qty as Quantity, D.Act_Rate as Rate, isnull(D.VAT_Percentage, 0) as CGSTPer, isnull(D.SGSTPer, 0) as SGSTPer,
       isnull(D.IGSTPer, 0) as IGSTPer, isnull(D.Amount, 0) as Amount,
       isnull(CU.Zip_Code, '') as Zip_Code, isnull(CS.StateName, isnull(CU.State, '')) as State, isnull(CU.GSTNo, '') as GSTIN,
       isnull(CU.PANNo, '') as PanNo, isnull(H.Order_Reference_No, '') as PONo, isnull(to_char(H.Order_Reference_Date, 'DD/MM/YYYY'), '') as PoDate,
       isnull(H.OrderedBy, '') as OrderedBy, isnull(H.SalesExciseAmt, 0) as ExciseAmt, isnull(H.RoundOff, '') as RoundOff,
       isnull(H.RoundOffAmt, 0) as RoundOffAmt, isnull(BR.Branch_Name, CU.Customer_Name) as BBranch_Name,
       isnull(BR.Address1, isnull(CU.Address1, '')) as BAddress1, isnull(BR.Address2, isnull(CU.Address2, '')) as BAddress2,
       isnull(BR.City, isnull(CU.City, '')) as BCity, isnull(CU.Zip_Code, '') as BZip_Code, isnull(CS.StateName, isnull(CU.State, '')) as BState,
       isnull(CU.GSTNo, '') as BGSTIN, isnull(CU.PANNo, '') as BPanNo
from ELMEVEX_Sales_Bill_Header as H
join ELMEVEX_Sales_Bill_Detail as D on D.Sales_Bill_Id = H.Sales_Bill_Id
join ELMEVEX_CUSTOMER_MST as CU on CU.Customer_Id = H.Customer_Id
left join ELMEVEX_BRANCH_MST as BR on BR.Branch_Id = H.Branch_Id and BR.Customer_Id = H.Customer_Id
left join StateMst as CS on CS.StateId = CU.StateId
join ELMEVEX_COMPANY_MST as CO on CO.Company_Id = H.Company_Id
left join CurrencyMaster as CR on CR.CurrencyId = H.CurrencyId
left join ELMEVEX_Product_Details_Mst as P on P.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.Act_UOM
where H.Sales_Bill_Id = @Sales_Bill_Id::bigint
order by D.Sales_Bill_Detail_Id;
select isnull(isnull(DC.Prefix, '') || DC.Delivery_Chellan_No, '') as Delivery_Chellan_No, P.Product_Details_Description,
       isnull(P.PHSNCode, '') as PHSNCode, isnull(U.UOM_Description, '') as UOM_Description, D.Act_Qty as Quantity,
       isnull(D.NetRate, 0) as NetRate, D.Act_Rate as Rate, isnull(D.SalesExcisePer, 0) as ExcisePer,
       isnull(D.Discount_Percentage, 0) as Discount_Percentage,
       isnull(D.VAT_Percentage, 0) + isnull(D.SGSTPer, 0) + isnull(D.IGSTPer, 0) as GSTPer, isnull(D.Amount, 0) as Amount
from ELMEVEX_Sales_Bill_Detail as D
left join ELMEVEX_Delivery_Chellan_Header as DC on DC.Delivery_Chellan_Id = D.Delivery_Chellan_Id
left join ELMEVEX_Product_Details_Mst as P on P.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.Act_UOM
where D.Sales_Bill_Id = @Sales_Bill_Id::bigint
order by D.Sales_Bill_Detail_Id;
select CGSTPer + SGSTPer + IGSTPer as GSTPer, sum(Taxable) as Amount, CGSTPer, sum(round(Taxable * CGSTPer / 100, 2)) as CGSTAmt,
       SGSTPer, sum(round(Taxable * SGSTPer / 100, 2)) as SGSTAmt, IGSTPer, sum(round(Taxable * IGSTPer / 100, 2)) as IGSTAmt, CessPer
from (select isnull(D.VAT_Percentage, 0) as CGSTPer, isnull(D.SGSTPer, 0) as SGSTPer, isnull(D.IGSTPer, 0) as IGSTPer,
             isnull(D.SalesExcisePer, 0) as CessPer, isnull(D.Amount, 0) - isnull(D.SalesDiscAmt, 0) as Taxable
      from ELMEVEX_Sales_Bill_Detail as D where D.Sales_Bill_Id = @Sales_Bill_Id::bigint) as T
group by CGSTPer, SGSTPer, IGSTPer, CessPer
order by 1
