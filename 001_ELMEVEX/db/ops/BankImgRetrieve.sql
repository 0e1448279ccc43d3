-- BankImgRetrieve(Company_Id): the company's bank (QR) picture, which the sales bill prints put on the page.
select bankimg from ELMEVEX_COMPANY_MST where Company_Id = @Company_Id::bigint
