-- FormMaterialReturnfromcustomer (credit note, bill-reference grid, "Other" rows: RetriveForOther): the opening bills
-- (ELMEVEX_Customer_Open_Dtl, saved on the customer master) that {@Strcond} picks (" And OpenDtlId in (..)", those
-- ticked in the opening balance help): number, id, amount and what has been received against it.
select cd.Billno, cd.OpenDtlId, isnull(cd.Amount, 0) as Amount, isnull(cd.UpdateReceivedAmt, 0) as UpdateReceivedAmt
  from ELMEVEX_Customer_Open_Dtl as cd
 where 1 = 1 {@Strcond}
 order by cd.OpenDtlId
