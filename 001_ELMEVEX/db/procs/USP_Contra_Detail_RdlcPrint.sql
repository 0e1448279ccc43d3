-- FormContra.Print: the contra voucher's lines, each with its ledger's name.
select D.ContraDtlId, D.ContraId, D.LedgerId, C.Customer_Name as Ledger, D.Particulars, D.Amount
  from tbl_Contra_Dtl D left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = D.LedgerId
 where D.ContraId = @ContraId::bigint order by D.ContraDtlId
