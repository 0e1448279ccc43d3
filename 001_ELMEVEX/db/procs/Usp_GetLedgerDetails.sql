-- The mail details of ledger @LedgerId (a customer or supplier) that a report's mail is sent to.
select Customer_Id as LedgerId, Customer_Name as LedgerName, isnull(EmailId, '') as EmailId, isnull(Phone, '') as Phone
  from ELMEVEX_CUSTOMER_MST where Customer_Id = @LedgerId::bigint
