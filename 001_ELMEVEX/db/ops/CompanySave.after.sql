-- CompanySave(xmlDoc, Photo, Photo1), after the company row is stored: the logo (Photo) and banner (Photo1) pictures
-- sent beside it, read by CompanyLogoRetrieve and BannerLogoRetrieve; none sent clears it.
update ELMEVEX_COMPANY_MST set Company_logo = decode(@Photo::text, 'base64'), BannerLogo = decode(@Photo1::text, 'base64')
 where Company_Id = @Company_Id::bigint
