-- SalesManSaveCom hook (FormSalesManComm): one commission per salesman and year. The form takes an answer
-- whose Val is not 0 as the saved id, so the refusal starts with a word; it shows its message on 50001.
select 'Error 50001: Commission Already Exists For The Sales Man And Year'
where lower(@OpType::text) <> 'delete'
  and exists (select 1 from ELMEVEX_SALES_MAN_COMMISSION where SALES_MAN_ID = @SALES_MAN_ID::bigint
              and YEAR = @YEAR::citext and COMMISSION_ID <> @COMMISSION_ID::bigint);
