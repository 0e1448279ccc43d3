-- FormPaymentCollection.Print (Collection Slip): the slip with its customer's and branch's names.
select S.PCSId, S.PCSNo, to_char(S.PCSDate, 'DD/MM/YYYY') as PCSDate, S.CustomerId, C.Customer_Name, S.BranchId,
       isnull(B.Branch_Name, '') as Branch_Name, S.Remarks
  from ELMEVEXPaymentCollectionSlip S left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = S.CustomerId
       left join ELMEVEX_BRANCH_MST B on B.Branch_Id = S.BranchId
 where S.PCSId = @PCSId::bigint
