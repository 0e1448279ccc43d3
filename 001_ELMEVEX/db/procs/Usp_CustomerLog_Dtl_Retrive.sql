-- A user's customer log (FormCustomerLog.retriveData): the customers linked to the user, in name order.
select L.Customer_Id, C.Customer_Name as Cutomer_Name
  from tbl_CustomerLog_dtl L join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = L.Customer_Id
 where L.userID = @userID::bigint
 order by C.Customer_Name;
