-- RetParameters(Company_ID, Branch_ID) (FormParameter): the parameters row of the branch, else the company's own row
-- (Branch_ID 0) that a branch's row starts from; with the names of its ledgers.
select P.*, S.Customer_Name as Sales_Ledger, PL.Customer_Name as Purchase_Ledger, R.Customer_Name as RoundOff_Ledger,
       PD.Customer_Name as Purchase_Discount_Ledger, SD.Customer_Name as Sales_Discount_Ledger
from ELMEVEX_PARAMETERS_MST as P
left join ELMEVEX_CUSTOMER_MST as S on S.Customer_Id = P.Sales_Ledger_Id
left join ELMEVEX_CUSTOMER_MST as PL on PL.Customer_Id = P.Purchase_Ledger_Id
left join ELMEVEX_CUSTOMER_MST as R on R.Customer_Id = P.RoundOff_Ledger_Id
left join ELMEVEX_CUSTOMER_MST as PD on PD.Customer_Id = P.Purchase_Discount_Ledger_Id
left join ELMEVEX_CUSTOMER_MST as SD on SD.Customer_Id = P.Sales_Discount_Ledger_Id
where P.Company_Id = @Company_ID::bigint and P.Branch_ID in (@Branch_ID::bigint, 0)
order by P.Branch_ID desc
limit 1
