-- Item Transfer / Item Transfer Receipt report (FormMaterialTransferReport, Tag "Transfer" / "TransferReceipt"): the
-- lines of the company's transfers to a warehouse (ELMEVEX_BrachReturn_*: from WareHouse_Id to ToBranch_Id, the
-- quantity sent and received so far) or of its transfer receipts (ELMEVEX_MaterialTransfer_*: the transfer they take
-- in, from FromBranch_Id into WareHouse_Id, the quantity sent and received), dated @FromDate to @ToDate, of one
-- warehouse (either end) when @Warehouse_Id is not 0.
select L.Doc_No, to_char(L.Doc_Date, 'DD/MM/YYYY') as Doc_Date, L.Transfer_No, coalesce(FW.Warehouse_Name, '') as From_Warehouse,
       coalesce(TW.Warehouse_Name, '') as To_Warehouse, P.Product_Details_Description, coalesce(U.UOM_Description, '') as UOM_Description,
       L.Transfer_Qty, L.Received_Qty
from (
    select H.Mtr_No as Doc_No, H.Mtr_Date as Doc_Date, H.Mtr_No as Transfer_No, H.Company_Id, H.WareHouse_Id as From_Id, H.ToBranch_Id as To_Id,
           D.Product_Id, D.UOM_Id, coalesce(D.Transfer_Qty, 0) as Transfer_Qty, coalesce(D.ReceiptQty, 0) as Received_Qty, D.Return_Dtl_Id as Line_Id
    from ELMEVEX_BrachReturn_Header as H join ELMEVEX_BrachReturn_Detail as D on D.Return_Id = H.Return_Id
    where @Type = 'Transfer'
    union all
    select H.Tr_No, H.Tr_Date, coalesce(T.Mtr_No, H.MTR_No), H.Company_Id, H.FromBranch_Id, H.WareHouse_Id,
           D.Product_Id, D.UOM_Id, coalesce(D.Transfer_Qty, 0), coalesce(D.Receive_Qty, 0), D.Mt_Dtl_Id
    from ELMEVEX_MaterialTransfer_Header as H join ELMEVEX_MaterialTransfer_Detail as D on D.Mt_Return_Id = H.Mt_Return_Id
    left outer join ELMEVEX_BrachReturn_Detail as RD on RD.Return_Dtl_Id = D.Return_Dtl_Id
    left outer join ELMEVEX_BrachReturn_Header as T on T.Return_Id = RD.Return_Id
    where @Type = 'TransferReceipt') as L
join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = L.Product_Id
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = coalesce(nullif(L.UOM_Id, 0), P.UOM_Id)
left outer join ELMEVEX_COMPANY_WAREHOUSE as FW on FW.Warehouse_Id = L.From_Id
left outer join ELMEVEX_COMPANY_WAREHOUSE as TW on TW.Warehouse_Id = L.To_Id
where L.Company_Id = @Company_Id and L.Doc_Date::date between @FromDate::date and @ToDate::date
  and (@Warehouse_Id = 0 or @Warehouse_Id in (L.From_Id, L.To_Id))
order by L.Doc_Date, L.Doc_No, L.Line_Id
