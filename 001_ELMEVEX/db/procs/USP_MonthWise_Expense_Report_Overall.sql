-- FormExpenseReport: the postings (View_Acc_Ledger, opening balances left out) of the ledgers of the groups 'Indirect
-- Expenses' / 'Direct Expenses' summed by month: <Month>S the debits, <Month>P the credits, STotal the net (debits -
-- credits). {@Wherecond} filters H: Supplier_Id (the ledger), Company_Id, Branch_Id, Bill_Payment_Date (posting date).
-- One row for all those ledgers together (STotal 0.00 when there is none).
select 'All Expenses' as Customer_Name,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 1 then H.Debit else 0 end), 0)::numeric(18,2) as JanS, coalesce(sum(case when month(H.Bill_Payment_Date) = 1 then H.Credit else 0 end), 0)::numeric(18,2) as JanP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 2 then H.Debit else 0 end), 0)::numeric(18,2) as FebS, coalesce(sum(case when month(H.Bill_Payment_Date) = 2 then H.Credit else 0 end), 0)::numeric(18,2) as FebP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 3 then H.Debit else 0 end), 0)::numeric(18,2) as MarchS, coalesce(sum(case when month(H.Bill_Payment_Date) = 3 then H.Credit else 0 end), 0)::numeric(18,2) as MarchP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 4 then H.Debit else 0 end), 0)::numeric(18,2) as AprilS, coalesce(sum(case when month(H.Bill_Payment_Date) = 4 then H.Credit else 0 end), 0)::numeric(18,2) as AprilP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 5 then H.Debit else 0 end), 0)::numeric(18,2) as MayS, coalesce(sum(case when month(H.Bill_Payment_Date) = 5 then H.Credit else 0 end), 0)::numeric(18,2) as MayP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 6 then H.Debit else 0 end), 0)::numeric(18,2) as JuneS, coalesce(sum(case when month(H.Bill_Payment_Date) = 6 then H.Credit else 0 end), 0)::numeric(18,2) as JuneP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 7 then H.Debit else 0 end), 0)::numeric(18,2) as JulyS, coalesce(sum(case when month(H.Bill_Payment_Date) = 7 then H.Credit else 0 end), 0)::numeric(18,2) as JulyP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 8 then H.Debit else 0 end), 0)::numeric(18,2) as AugestS, coalesce(sum(case when month(H.Bill_Payment_Date) = 8 then H.Credit else 0 end), 0)::numeric(18,2) as AugestP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 9 then H.Debit else 0 end), 0)::numeric(18,2) as SeptS, coalesce(sum(case when month(H.Bill_Payment_Date) = 9 then H.Credit else 0 end), 0)::numeric(18,2) as SeptP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 10 then H.Debit else 0 end), 0)::numeric(18,2) as OctS, coalesce(sum(case when month(H.Bill_Payment_Date) = 10 then H.Credit else 0 end), 0)::numeric(18,2) as OctP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 11 then H.Debit else 0 end), 0)::numeric(18,2) as NovS, coalesce(sum(case when month(H.Bill_Payment_Date) = 11 then H.Credit else 0 end), 0)::numeric(18,2) as NovP,
       coalesce(sum(case when month(H.Bill_Payment_Date) = 12 then H.Debit else 0 end), 0)::numeric(18,2) as DecS, coalesce(sum(case when month(H.Bill_Payment_Date) = 12 then H.Credit else 0 end), 0)::numeric(18,2) as DecP,
       coalesce(sum(H.Net_Amount), 0)::numeric(18,2) as STotal
  from (select LedgerId as Supplier_Id, Company_Id, Branch_Id, VoucherDate as Bill_Payment_Date, Debit, Credit, Debit - Credit as Net_Amount
          from View_Acc_Ledger where VoucherType <> 'OPN') H
  join (select Customer_Id, Customer_Name, Group_Id from ELMEVEX_CUSTOMER_MST) C on C.Customer_Id = H.Supplier_Id
  join (select Group_Id, GroupName from V_AccGrpMst) G on G.Group_Id = C.Group_Id
 where G.GroupName in ('Indirect Expenses', 'Direct Expenses') {@Wherecond}
