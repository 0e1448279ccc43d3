-- USP_COLD_CALL_RDLCPRINT (FormColdCall.Print, ColdCallDS): the company's cold calls with their branch name; @STRCOND
-- narrows them to the call shown.
select c.CALL_ID, c.CALL_DATE, c.COMPANY_ID, c.BRANCH_ID, b.Branch_Name, c.CUSTOMER_NAME, c.CONTACT_PERSON, c.ADDRESS1, c.ADDRESS2,
       c.PINCODE, c.CITY, c.STATE_ID, c.STATE_CODE, c.STATE_NAME, c.COUNTRY, c.EMAIL_ID, c.CUSTOMER_STATUS, c.CALL_DESC, c.GSTIN,
       c.PHONE, c.MOBILE, c.FAX
  from ELMEVEX_CRM_COLD_CALL c left join ELMEVEX_COMPANY_BRANCH b on b.Branch_Id = c.BRANCH_ID
 where c.COMPANY_ID = @COMPANY_ID::bigint {@STRCOND}
 order by c.CALL_DATE, c.CALL_ID
