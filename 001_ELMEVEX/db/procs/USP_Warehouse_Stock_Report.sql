-- Warehouse wise Stock (FormWarehouseStock, Tag "Stock"): per warehouse of the company and product, the opening stock
-- (ELMEVEX_Branch_Wise_Opening_Balance dated up to @ToDate or undated), the moves in and out (ELMEVEX_Inventory up to
-- @ToDate) and the stock on that date, valued at the product's purchase rate. Stock kept with no warehouse counts in
-- the company's first warehouse (as ELMEVEX_Stock_Warehouse). @Warehouse_Id / @Product_Details_Id 0 = all.
select coalesce(W.Warehouse_Name, '') as Warehouse_Name, P.ItemCode, P.Product_Details_Description, coalesce(U.UOM_Description, '') as UOM_Description,
       sum(S.OpeningBal) as Openning_Balance, sum(S.Inward) as Inward, sum(S.Outward) as Outward,
       sum(S.OpeningBal + S.Inward - S.Outward) as Stock, coalesce(P.Purchase_Rate, 0) as Purchase_Rate,
       (sum(S.OpeningBal + S.Inward - S.Outward) * coalesce(P.Purchase_Rate, 0))::numeric(18,4) as StockValue
from (select Product_Details_Id, Company_id as CompanyId, coalesce(WareHouseId, 0) as WarehouseId,
             coalesce(Quantity, 0) as OpeningBal, 0::numeric as Inward, 0::numeric as Outward
      from ELMEVEX_Branch_Wise_Opening_Balance where Opening_date is null or Opening_date::date <= @ToDate::date
      union all
      select Product_Details_Id, CompanyId, coalesce(WarehouseId, 0), 0, Inward, Outward
      from ELMEVEX_Inventory where TransDate::date <= @ToDate::date) as S
left outer join ELMEVEX_COMPANY_WAREHOUSE as W
  on W.Warehouse_Id = coalesce(nullif(S.WarehouseId, 0), (select min(F.Warehouse_Id) from ELMEVEX_COMPANY_WAREHOUSE as F where F.Company_Id = S.CompanyId))
join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = S.Product_Details_Id
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = P.UOM_Id
where S.CompanyId = @Company_Id and (@Warehouse_Id = 0 or coalesce(W.Warehouse_Id, 0) = @Warehouse_Id)
  and (@Product_Details_Id = 0 or S.Product_Details_Id = @Product_Details_Id)
group by W.Warehouse_Name, P.ItemCode, P.Product_Details_Description, U.UOM_Description, P.Purchase_Rate
order by W.Warehouse_Name, P.Product_Details_Description
