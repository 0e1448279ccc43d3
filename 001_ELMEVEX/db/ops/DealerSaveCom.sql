-- DealerSaveCom hook (FormDealerCommission): one commission per dealer and year, as the form's own check
-- (Validation) asks; the form reports an answer holding 50001 as a duplicate.
select 'Error 50001: Commission Already Exists For The Dealer And Year'
where lower(@OpType::text) <> 'delete'
  and exists (select 1 from ELMEVEX_SalesManComm_MST where SALES_MAN_ID = @SALES_MAN_ID::bigint
              and YEAR = @YEAR::citext and COMMISSION_ID <> @COMMISSION_ID::bigint);
