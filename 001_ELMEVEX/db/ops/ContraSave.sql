-- ContraSave hook (FormContra.Save): the header (tbl_Contra_Hdr) comes first, then its lines (tbl_Contra_Dtl).
-- An edited voucher sends all its lines again and a deleted one only its header: the lines stored before go here.
delete from tbl_Contra_Dtl
 where @TableName::text ilike 'tbl_Contra_Hdr' and lower(@OpType::text) in ('edit', 'delete') and ContraId = @ContraId::bigint;
select ''
