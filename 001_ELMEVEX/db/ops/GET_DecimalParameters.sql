-- GET_DecimalParameters(Str): one integer. Str Decimal = digits amounts are rounded to (MdiMain
-- sets Gen_Reqd_Roundoff and its format from it), Str Update = 1 to save without asking first,
-- else 0 (MdiMain assigns it to the Boolean Update_Visible).
select Value from ELMEVEX_DECIMAL_PARAMETERS where Str = @Str::citext;
