-- JournalSave hook (FormJournal.Save): the header (tbl_Journal_Hdr) comes first, then its lines (tbl_Journal_Dtl).
-- An edited voucher sends all its lines again and a deleted one only its header: the lines stored before go here.
delete from tbl_Journal_Dtl
 where @TableName::text ilike 'tbl_Journal_Hdr' and lower(@OpType::text) in ('edit', 'delete') and JournalId = @JournalId::bigint;
select ''
