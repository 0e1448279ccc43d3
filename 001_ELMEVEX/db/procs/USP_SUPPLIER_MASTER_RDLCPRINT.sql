-- Suppliers for the supplier master print (report SupplierMasterPrint): @STRCOND narrows them
-- (" and Supplier_Id = <id>" and/or "And Company_Id = <company>").
select Supplier_Id, Supplier_Name, Supplier_Code, Contact_Person, Address1, Address2, Area_Code, City, Zip_Code,
       State, Country, Phone, Fax, EmailId, TIN_No
from ELMEVEX_SUPPLIER_MST where 1=1 {@STRCOND} order by Supplier_Code
