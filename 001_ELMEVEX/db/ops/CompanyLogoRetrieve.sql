-- CompanyLogoRetrieve(Company_Id): the company's logo and seal pictures, which the prints put on the page.
select Company_logo, imgseal from ELMEVEX_COMPANY_MST where Company_Id = @Company_Id::bigint
