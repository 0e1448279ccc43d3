-- FormDCReport (Sales Register, SalesRegister.rdlc): the sales bills of company @Company_Id that {@Strcond} picks (SBH:
-- Customer_Id, CBranch_Id, SalesManId, Type, Sales_Bill_Date, PayMode), cancelled ones left out: amounts, taxes, the
-- salesman and the profit over the purchase rate; Value1..Value4 are the customer's extra fields the form merges in.
select SBH.Sales_Bill_Id, SBH.Sales_Bill_No, to_char(SBH.Sales_Bill_Date, 'DD/MM/YYYY') as Sales_Bill_Date, CM.Customer_Name,
       isnull(CM.GSTNo, '') as GSTNo, isnull(SBH.PayMode, '') as PayMode, isnull(SM.User_Name, '') as SalesMan,
       isnull(SBH.Total_Amount, 0) as Total_Amount, isnull(SBH.Discount_Amount, 0) as Discount_Amount,
       isnull(SBH.VAT_Amount, 0) as CGSTAmt, isnull(SBH.SGSTAmt, 0) as SGSTAmt, isnull(SBH.IGSTAmt, 0) as IGSTAmt,
       isnull(SBH.Net_Amount, 0) as Net_Amount,
       (select coalesce(sum(D.Amount - D.Quantity * isnull(D.Purchase_Rate, 0)), 0) from ELMEVEX_Sales_Bill_Detail D
         where D.Sales_Bill_Id = SBH.Sales_Bill_Id)::numeric(18,4) as Profit,
       '0'::citext as Value1, '0'::citext as Value2, '0'::citext as Value3, '0'::citext as Value4
  from ELMEVEX_Sales_Bill_Header as SBH
       left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = SBH.Customer_Id
       left outer join ELMEVEX_User_Mst as SM on SM.User_Id = SBH.SalesManId
 where SBH.Company_Id = @Company_Id::bigint and isnull(SBH.Cancellation, 'N') <> 'Y' {@Strcond}
 order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No
