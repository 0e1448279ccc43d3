-- Item Issue Report (FormMaterialIssue, Tag "MaterialIssue"): the items that went out to customers, one row per
-- delivery challan line (DVoucherNo, DQty; SVoucherNo 0) and per sales bill line not made from a challan (SVoucherNo,
-- SQty; DVoucherNo 0), with the document's date, customer, product and unit. {@Strcon} narrows by
-- Product_Details_Id, VoucherDate, D.Company_Id and BranchId (the document's company branch).
select D.Customer_Name, D.Product, D.DVoucherNo, to_char(D.VoucherDate, 'DD/MM/YYYY') as VoucherDate, D.DQty, D.UOM, D.SVoucherNo, D.SQty
from (select H.Company_Id, coalesce(H.CBranch_Id, 0) as BranchId, H.Delivery_Chellan_Date as VoucherDate, L.Product_Details_Id,
             H.Delivery_Chellan_No as DVoucherNo, 0::bigint as SVoucherNo, coalesce(L.Quantity, 0) as DQty, 0::numeric as SQty,
             C.Customer_Name, P.Product_Details_Description as Product, coalesce(U.UOM_Description, '') as UOM
      from ELMEVEX_Delivery_Chellan_Header as H
      join ELMEVEX_Delivery_Chellan_Detail as L on L.Delivery_Chellan_Id = H.Delivery_Chellan_Id
      join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = L.Product_Details_Id
      left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
      left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = L.UOM_Id
      where coalesce(H.Cancellation, 'N') <> 'Y'
      union all
      select H.Company_Id, coalesce(H.CBranch_Id, 0), H.Sales_Bill_Date, L.Product_Details_Id,
             0, H.Sales_Bill_No, 0, coalesce(L.Quantity, 0),
             C.Customer_Name, P.Product_Details_Description, coalesce(U.UOM_Description, '')
      from ELMEVEX_Sales_Bill_Header as H
      join ELMEVEX_Sales_Bill_Detail as L on L.Sales_Bill_Id = H.Sales_Bill_Id
      join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = L.Product_Details_Id
      left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
      left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = L.UOM_Id
      where coalesce(L.Delivery_Chellan_Id, 0) = 0) as D
where 1=1 {@Strcon}
order by D.VoucherDate, D.Customer_Name, D.DVoucherNo, D.SVoucherNo
