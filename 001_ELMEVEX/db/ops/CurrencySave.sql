-- CurrencySave hook: a new or edited currency whose name another currency already has is refused.
-- FormCurrencyMaster takes an answer whose Val is not 0 as the new id, so the text must not start
-- with a number; one holding 50001 shows "Same Description Already Exists".
select 'Error 50001: Same currency already exists'
where @OpType::citext <> 'Delete'
  and exists (select 1 from CurrencyMaster where Currency = @Currency::citext and CurrencyId <> coalesce(@CurrencyId::bigint, 0));
