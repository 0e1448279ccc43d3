-- Import_Customer_From_Access (Form1, Import Masters): runs for each imported customer row; a name that another
-- customer has (or an earlier row of the same import) refuses the whole import. The answer must not start with a number.
select 'Customer ' || @Customer_Name::text || ' Already Exists'
 where exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Name = @Customer_Name::citext)
