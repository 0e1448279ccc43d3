-- EventSave hook (FormSalesEventTitleMaster.Save): an event code or event name may be used by one event only.
-- The answer must not start with a number (the form takes Val(answer) <> 0 as the saved id); it shows 50001 as a duplicate.
select 'Error 50001: Same Event Already Exists'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from tblTrackMst where (Track_Code = @Track_Code::citext or TrackName = @TrackName::citext)
                  and TrackId <> @TrackId::bigint);
