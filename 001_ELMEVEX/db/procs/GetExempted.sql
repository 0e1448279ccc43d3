-- GST export API, GSTR 1 nil rated, exempted and non-GST supplies (8) for FrmExcelExportGSTR1: company @Arg1, bill
-- dates @Arg2 to @Arg3 (yyyymmdd): the taxable value of the sales bill lines at 0% tax, by the four kinds of supply
-- (the client reads it as Gstper, the nil rated column).
select K.Description, coalesce(sum(SBH.TaxableValue), 0) as Gstper
  from (values (1, 'Inter-State supplies to registered persons', true, true), (2, 'Intra-State supplies to registered persons', false, true),
               (3, 'Inter-State supplies to unregistered persons', true, false), (4, 'Intra-State supplies to unregistered persons', false, false)) K(N, Description, InterState, Registered)
  left join GSTR1_Sales SBH on SBH.GSTPer = 0 and SBH.InterState = K.InterState and (SBH.GSTNo <> '') = K.Registered
   and SBH.Company_Id = @Arg1::bigint and SBH.Sales_Bill_Date >= to_date(@Arg2, 'YYYYMMDD') and SBH.Sales_Bill_Date < to_date(@Arg3, 'YYYYMMDD') + 1
 group by K.N, K.Description
 order by K.N
