-- FormExpenseReport: the postings (View_Acc_Ledger, opening balances left out) of the ledgers of the groups 'Indirect
-- Expenses' / 'Direct Expenses' summed by month: <Month>S the debits, <Month>P the credits, STotal the net (debits -
-- credits). {@Wherecond} filters H: Supplier_Id (the ledger), Company_Id, Branch_Id, Bill_Payment_Date (posting date).
-- One row per ledger.
select C.Customer_Name,
       sum(case when month(H.Bill_Payment_Date) = 1 then H.Debit else 0 end)::numeric(18,2) as JanS, sum(case when month(H.Bill_Payment_Date) = 1 then H.Credit else 0 end)::numeric(18,2) as JanP,
       sum(case when month(H.Bill_Payment_Date) = 2 then H.Debit else 0 end)::numeric(18,2) as FebS, sum(case when month(H.Bill_Payment_Date) = 2 then H.Credit else 0 end)::numeric(18,2) as FebP,
       sum(case when month(H.Bill_Payment_Date) = 3 then H.Debit else 0 end)::numeric(18,2) as MarchS, sum(case when month(H.Bill_Payment_Date) = 3 then H.Credit else 0 end)::numeric(18,2) as MarchP,
       sum(case when month(H.Bill_Payment_Date) = 4 then H.Debit else 0 end)::numeric(18,2) as AprilS, sum(case when month(H.Bill_Payment_Date) = 4 then H.Credit else 0 end)::numeric(18,2) as AprilP,
       sum(case when month(H.Bill_Payment_Date) = 5 then H.Debit else 0 end)::numeric(18,2) as MayS, sum(case when month(H.Bill_Payment_Date) = 5 then H.Credit else 0 end)::numeric(18,2) as MayP,
       sum(case when month(H.Bill_Payment_Date) = 6 then H.Debit else 0 end)::numeric(18,2) as JuneS, sum(case when month(H.Bill_Payment_Date) = 6 then H.Credit else 0 end)::numeric(18,2) as JuneP,
       sum(case when month(H.Bill_Payment_Date) = 7 then H.Debit else 0 end)::numeric(18,2) as JulyS, sum(case when month(H.Bill_Payment_Date) = 7 then H.Credit else 0 end)::numeric(18,2) as JulyP,
       sum(case when month(H.Bill_Payment_Date) = 8 then H.Debit else 0 end)::numeric(18,2) as AugestS, sum(case when month(H.Bill_Payment_Date) = 8 then H.Credit else 0 end)::numeric(18,2) as AugestP,
       sum(case when month(H.Bill_Payment_Date) = 9 then H.Debit else 0 end)::numeric(18,2) as SeptS, sum(case when month(H.Bill_Payment_Date) = 9 then H.Credit else 0 end)::numeric(18,2) as SeptP,
       sum(case when month(H.Bill_Payment_Date) = 10 then H.Debit else 0 end)::numeric(18,2) as OctS, sum(case when month(H.Bill_Payment_Date) = 10 then H.Credit else 0 end)::numeric(18,2) as OctP,
       sum(case when month(H.Bill_Payment_Date) = 11 then H.Debit else 0 end)::numeric(18,2) as NovS, sum(case when month(H.Bill_Payment_Date) = 11 then H.Credit else 0 end)::numeric(18,2) as NovP,
       sum(case when month(H.Bill_Payment_Date) = 12 then H.Debit else 0 end)::numeric(18,2) as DecS, sum(case when month(H.Bill_Payment_Date) = 12 then H.Credit else 0 end)::numeric(18,2) as DecP,
       sum(H.Net_Amount)::numeric(18,2) as STotal
  from (select LedgerId as Supplier_Id, Company_Id, Branch_Id, VoucherDate as Bill_Payment_Date, Debit, Credit, Debit - Credit as Net_Amount
          from View_Acc_Ledger where VoucherType <> 'OPN') H
  join (select Customer_Id, Customer_Name, Group_Id from ELMEVEX_CUSTOMER_MST) C on C.Customer_Id = H.Supplier_Id
  join (select Group_Id, GroupName from V_AccGrpMst) G on G.Group_Id = C.Group_Id
 where G.GroupName in ('Indirect Expenses', 'Direct Expenses') {@Wherecond}
 group by C.Customer_Id, C.Customer_Name
 order by C.Customer_Name
