-- ProFitNLoss (Tag "Cash Flow Report"): money in and out of the company's cash and bank ledgers
-- (V_AccLedgerSide.Cash) dated @FromDate..@ToDate: the cash/bank balance before @FromDate (with the opening balances,
-- whatever their date, as the account book), then per other ledger of
-- the vouchers that move cash its credits (Inflow) and debits (Outflow), then the closing cash/bank balance.
with P as (select P.*, S.Customer_Name, coalesce(S.Cash, false) as Cash from View_Acc_Ledger P left join V_AccLedgerSide S on S.LedgerId = P.LedgerId
            where coalesce(P.Company_Id, @Company_Id::bigint) = @Company_Id::bigint and (P.VoucherDate::date <= @ToDate::date or P.VoucherType = 'OPN')),
Ob as (select coalesce(sum(Debit - Credit), 0) as B from P where Cash and (VoucherDate::date < @FromDate::date or VoucherType = 'OPN')),
M as (select Customer_Name as Particulars, sum(Credit) as Inflow, sum(Debit) as Outflow from P
       where not Cash and VoucherDate::date >= @FromDate::date
         and exists (select 1 from P Q where Q.Cash and Q.VoucherType = P.VoucherType and Q.VoucherId = P.VoucherId)
       group by Customer_Name)
select Particulars, Inflow, Outflow from (
    select 0 as o, 'Opening Cash/Bank Balance'::citext as Particulars, greatest(B, 0) as Inflow, greatest(-B, 0) as Outflow from Ob
    union all select 1, * from M
    union all select 2, 'Closing Cash/Bank Balance', greatest(-(B + coalesce((select sum(Inflow - Outflow) from M), 0)), 0),
                        greatest(B + coalesce((select sum(Inflow - Outflow) from M), 0), 0) from Ob) X
 order by o, Particulars
