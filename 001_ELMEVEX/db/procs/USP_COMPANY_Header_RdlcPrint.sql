-- The company's header for the reports (name, address, city, pin, tax numbers, banner...): @Company_Id.
select Company_Id, Company_Code, Company_Name, Contact_Person, Address1, Address2, City, Zip_Code, State, StateCode, Country,
       EmailId, TNGST, Banner, Area_Code, Phone, Fax, CST, Tin_No, Websit, PanNo, StateId, Prefix, DrugLicense, UdhayamRegNo
from ELMEVEX_COMPANY_MST where Company_Id = @Company_Id::bigint
