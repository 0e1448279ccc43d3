-- USP_Delivery_Challan_Details_Report: the lines of the company's delivery challans (@CompanyId) that @StrCond picks
-- (DCH = header, Delivery_Chellan_Date ...), for the challan print and the DC reports (DeliveryChallanReport.rdlc): a line
-- is Pending until a sales bill is raised for it; User_Code is who prepared the challan.
select DCH.Customer_Id, CM.Customer_Name, isnull(BM.Branch_Name, '') as Branch_Name, DCH.Delivery_Chellan_No,
       convert_varchar(DCH.Delivery_Chellan_Date, 103, 10) as DCDate, DCD.Delivery_Chellan_Detail_Id, DCH.Delivery_Chellan_Id,
       DCD.Product_Details_Id, DCD.UOM_Id, DCD.Quantity, DCD.Rate, PD.Product_Details_Description, PD.Category_Id,
       isnull(PC.Category_Description, '') as Category_Description, isnull(UM.UOM_Description, '') as UOM_Description,
       isnull(PD.Purchase_Rate, 0) as Purchase_Rate, DCD.Invoice_Raised, isnull(PD.Tax_Id, 0) as Tax_Id,
       isnull(TM.Tax_Percentage, 0) as Tax_Percentage, isnull(TM.Tax_Description, '') as Tax_Description, DCH.Company_Id,
       case when DCD.Invoice_Raised = 'Y' then 'Invoiced' else 'Pending' end as Status, isnull(UM2.User_Code, '') as User_Code
from ELMEVEX_Delivery_Chellan_Header as DCH
     inner join ELMEVEX_Delivery_Chellan_Detail as DCD on DCD.Delivery_Chellan_Id = DCH.Delivery_Chellan_Id
     left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DCH.Customer_Id
     left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id = DCH.Branch_Id
     left outer join ELMEVEX_Product_Details_MST as PD on PD.Product_Details_Id = DCD.Product_Details_Id
     left outer join ELMEVEX_PRODUCT_CATEGORY_MST as PC on PC.Category_Id = PD.Category_Id
     left outer join ELMEVEX_UOM_MST as UM on UM.UOM_Id = DCD.UOM_Id
     left outer join ELMEVEX_TAX_MST as TM on TM.Tax_Id = PD.Tax_Id
     left outer join ELMEVEX_User_Mst as UM2 on UM2.User_Id = DCH.Created_By
where DCH.Company_Id = @CompanyId::bigint {@StrCond}
order by DCH.Delivery_Chellan_Id, DCD.Delivery_Chellan_Detail_Id
