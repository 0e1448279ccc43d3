-- Ledgers for the ledger master print (FormCustomerMaster, report CustomerMasterPrint): @STRCOND narrows them
-- (" and Customer_Id = <id>" or "And Company_Id = <company>").
select Customer_Id, Customer_Name, Customer_Code, Contact_Person, Address1, Address2, Area_Code, City, Zip_Code,
       State, Country, Phone, Fax, EmailId, TIN_No, Group_Id, OpeningBal, PANNo, GSTNo
from ELMEVEX_CUSTOMER_MST where 1=1 {@STRCOND} order by Customer_Code
