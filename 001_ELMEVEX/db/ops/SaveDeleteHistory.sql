-- Delete History (FrmDeleteHistory): frees a transaction left open in a login (TblTransHistory, which blocks saving the
-- bill made from it) by its screen (SO, DC, PI) and number; no row of that screen and number is refused.
with d as (delete from TblTransHistory where TranScreen = @DOc and TransNo = @TranNo returning 1)
select case when count(*) = 0 then 'No open transaction ' || @DOc::text || ':' || @TranNo::text else '' end from d
