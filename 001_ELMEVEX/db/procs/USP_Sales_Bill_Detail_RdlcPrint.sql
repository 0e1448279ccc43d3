-- The printed sales bill's lines (FormSalesBill.RDLC_CSTPrint: data source Invoice_SalesBill_Print_USP_Sales_Bill_Detail_RdlcPrint):
-- product, HSN, quantity and rate in the line's unit, discount, GST rates and amounts, line amount.
select row_number() over (order by D.Sales_Bill_Detail_Id) as SNo, isnull(P.ItemCode, '') as ItemCode,
       P.Product_Details_Description, isnull(D.OtherDesc, '') as OtherDesc, isnull(P.PHSNCode, '') as PHSNCode,
       isnull(U.UOM_Description, '') as UOM_Description, D.Act_Qty as Quantity, D.Act_Rate as Rate,
       isnull(D.Discount_Percentage, 0) as Discount_Percentage, isnull(D.SalesDiscAmt, 0) as Discount_Amount,
       isnull(D.VAT_Percentage, 0) as CGSTPer, isnull(D.SGSTPer, 0) as SGSTPer, isnull(D.IGSTPer, 0) as IGSTPer,
       round((isnull(D.Amount, 0) - isnull(D.SalesDiscAmt, 0)) * isnull(D.VAT_Percentage, 0) / 100, 2) as CGSTAmt,
       round((isnull(D.Amount, 0) - isnull(D.SalesDiscAmt, 0)) * isnull(D.SGSTPer, 0) / 100, 2) as SGSTAmt,
       round((isnull(D.Amount, 0) - isnull(D.SalesDiscAmt, 0)) * isnull(D.IGSTPer, 0) / 100, 2) as IGSTAmt,
       isnull(D.Amount, 0) as Amount
from ELMEVEX_Sales_Bill_Detail as D
left join ELMEVEX_Product_Details_Mst as P on P.Product_Details_Id = D.Product_Details_Id
left join ELMEVEX_UOM_MST as U on U.UOM_Id = D.Act_UOM
where D.Sales_Bill_Id = @Sales_Bill_Id::bigint
order by D.Sales_Bill_Detail_Id
