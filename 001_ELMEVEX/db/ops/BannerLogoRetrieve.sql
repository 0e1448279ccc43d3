-- BannerLogoRetrieve(Company_Id): the company's banner picture, which the sales bill prints put on the page.
select BannerLogo from ELMEVEX_COMPANY_MST where Company_Id = @Company_Id::bigint
