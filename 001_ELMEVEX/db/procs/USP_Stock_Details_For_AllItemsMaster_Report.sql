-- Stock per product (FormItemDetails stock report and stock grid, FormMaterialIssue, FormSalesBill.Get_Stock2): one row
-- per product and company branch holding it. INO = its moves (Inward, Outward) and OP = its opening (OpeningBal), both
-- summed per product, company and branch from ELMEVEX_Stock_Warehouse. @StrCond narrows by PDM. (product columns),
-- INO.CompanyId / INO.BranchId / OP.CompanyId; @StrHaving is a having clause on INO.Inward, INO.Outward, OP.OpeningBal.
select PDM.Product_Details_Id, PDM.Product_Details_Code, PDM.Product_Details_Description,
       coalesce(U.UOM_Description, '') as UOM_Description, coalesce(S.UOM_Description, '') as SUOM_Description,
       isnull(OP.OpeningBal, 0) as Openning_Balance, sum(isnull(INO.Inward, 0)) as Purchase_Qty, sum(isnull(INO.Outward, 0)) as Sales_Qty,
       isnull(OP.OpeningBal, 0) + sum(isnull(INO.Inward, 0)) - sum(isnull(INO.Outward, 0)) as Qty_On_Hand,
       (isnull(OP.OpeningBal, 0) + sum(isnull(INO.Inward, 0)) - sum(isnull(INO.Outward, 0))) * (case when isnull(PDM.ConQty, 0) > 0 then PDM.ConQty else 1 end) as SQty_On_Hand,
       isnull(PDM.Purchase_Rate, 0) as Purchase_Rate,
       (isnull(OP.OpeningBal, 0) + sum(isnull(INO.Inward, 0)) - sum(isnull(INO.Outward, 0))) * isnull(PDM.Purchase_Rate, 0) as PurchaseValue
from ELMEVEX_Product_Details_Mst as PDM
join (select Product_Details_Id, CompanyId, BranchId, sum(Inward) as Inward, sum(Outward) as Outward
      from ELMEVEX_Stock_Warehouse group by Product_Details_Id, CompanyId, BranchId) as INO on INO.Product_Details_Id = PDM.Product_Details_Id
join (select Product_Details_Id, CompanyId, BranchId, sum(OpeningBal) as OpeningBal
      from ELMEVEX_Stock_Warehouse group by Product_Details_Id, CompanyId, BranchId) as OP
  on OP.Product_Details_Id = INO.Product_Details_Id and OP.CompanyId = INO.CompanyId and OP.BranchId = INO.BranchId
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = PDM.UOM_Id
left outer join ELMEVEX_UOM_MST as S on S.UOM_Id = PDM.Snd_UOM
where 1=1 {@StrCond}
group by PDM.Product_Details_Id, PDM.Product_Details_Code, PDM.Product_Details_Description, U.UOM_Description, S.UOM_Description,
         PDM.ConQty, PDM.Purchase_Rate, INO.CompanyId, INO.BranchId, OP.OpeningBal
{@StrHaving}
order by PDM.Product_Details_Description
