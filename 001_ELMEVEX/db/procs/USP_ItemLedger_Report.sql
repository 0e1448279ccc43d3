-- FormItemDetails (Item Wise Ledger Report: its grid and ItemWiseLedger.rdlc) over ELMEVEX_View_Item_Ledger: table 0
-- the opening quantity of the lines that {@StrOpeningBal} picks (Branch_Id, Product_Details_Id, InvoiceDate before the
-- from-date, Company_Id), opening stock and purchases and credit notes in, sales and debit notes out; table 1 the
-- document lines that {@StrCond} picks (Branch_Id, Product_Details_Id, InvoiceDate, Company_Id, LedgerId, Branch_Name).
select coalesce(sum(Inward - Outward), 0) as OpeningBal from ELMEVEX_View_Item_Ledger where 1=1 {@StrOpeningBal};
select L.Type, L.Ledger, L.Branch_Name, L.InvoiceNo, L.InvoiceId, to_char(L.InvoiceDate, 'DD/MM/YYYY') as InvoiceDate, L.Qty,
       coalesce(U.UOM_Description, '') as UOM_Description, L.Rate, L.Amount, L.Company_Id, L.Branch_Id, L.Product_Details_Id
  from ELMEVEX_View_Item_Ledger as L left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = L.UOM_Id
 where L.Type <> 'Opening' {@StrCond}
 order by L.InvoiceDate, L.Type, L.InvoiceId
