-- FormDCReport (Sales Register, SalesRegister.rdlc): the sales bills of company @Company_Id that {@Strcond} picks (SBH:
-- Customer_Id, CBranch_Id, SalesManId, Type, Sales_Bill_Date, PayMode), cancelled ones left out: amounts, taxes, the
-- salesman and the profit over the purchase rate; Value1..Value4 are the customer's extra fields the form merges in.
-- Its grid (LoadSalesRegister) reads the bill in its currency with EXCHANGE_RATE, the customer's TrNo (GSTIN), the
-- commission on AmountUSD (the bill less its discount), the tax, the taxable and untaxed value after the discount, the
-- bill with tax (Sales_Amount) and its cost at the lines' purchase rates.
select SBH.Sales_Bill_Id, SBH.Sales_Bill_No, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, CM.Customer_Name,
       isnull(CM.GSTNo, '') as GSTNo, isnull(SBH.PayMode, '') as PayMode, isnull(SM.User_Name, '') as SalesMan,
       isnull(SBH.Total_Amount, 0) as Total_Amount, isnull(SBH.Discount_Amount, 0) as Discount_Amount,
       isnull(SBH.VAT_Amount, 0) as CGSTAmt, isnull(SBH.SGSTAmt, 0) as SGSTAmt, isnull(SBH.IGSTAmt, 0) as IGSTAmt,
       isnull(SBH.Net_Amount, 0) as Net_Amount,
       (select coalesce(sum(D.Amount - D.Quantity * isnull(D.Purchase_Rate, 0)), 0) from ELMEVEX_Sales_Bill_Detail D
         where D.Sales_Bill_Id = SBH.Sales_Bill_Id)::numeric(18,4) as Profit,
       isnull(CM.GSTNo, '') as TrNo, isnull(SM.User_Name, '') as User_Name, isnull(SBH.Commission, 0) as Commission,
       isnull(SBH.Total_Amount, 0) - isnull(SBH.Discount_Amount, 0) as AmountUSD,
       coalesce(nullif(SBH.EXCHANGE_RATE, 0), 1) as EXCHANGE_RATE,
       isnull(SBH.VAT_Amount, 0) + isnull(SBH.SGSTAmt, 0) + isnull(SBH.IGSTAmt, 0) as Total_VatAmount,
       isnull(SBH.Total_Amount, 0) - isnull(SBH.Discount_Amount, 0) - N.Amount as taxableDisAmount, N.Amount as nonDisAmount,
       isnull(SBH.Net_Amount, 0) as Sales_Amount,
       (select coalesce(sum(D.Quantity * isnull(D.Purchase_Rate, 0)), 0) from ELMEVEX_Sales_Bill_Detail D
         where D.Sales_Bill_Id = SBH.Sales_Bill_Id)::numeric(18,4) as Purchase_Amount,
       '0'::citext as Value1, '0'::citext as Value2, '0'::citext as Value3, '0'::citext as Value4
  from ELMEVEX_Sales_Bill_Header as SBH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left outer join ELMEVEX_User_Mst as SM on SM.User_Id = SBH.SalesManId
       cross join lateral (select coalesce(sum(D.Amount), 0) as Amount from ELMEVEX_Sales_Bill_Detail D where D.Sales_Bill_Id = SBH.Sales_Bill_Id
                            and isnull(D.GSTPer, 0) + isnull(D.SGSTPer, 0) + isnull(D.IGSTPer, 0) + isnull(D.VAT_Percentage, 0) = 0) as N
 where SBH.Company_Id = @Company_Id::bigint and isnull(SBH.Cancellation, 'N') <> 'Y' {@Strcond}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No
