Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Math
Imports VB = Microsoft.VisualBasic
Namespace ELMEVEX
Partial Public Class clsGblSearch
    '***********************************
    '*  Purpose : Product Details Help following the has Sales Order
    '***********************************
    Public Function ELMEVEX_ProductDetailsCusRetMutliHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeCusRetMutli
        ReDim StrColName(41), StrColCap(41), StrColWidth(41)
        StrColName(0) = "Category_Id" : StrColName(1) = "Category_Description" : StrColName(2) = "Product_Details_Id" : StrColName(3) = "Product_Details_Description" : StrColName(4) = "Act_UOM" : StrColName(5) = "ActualUOMDesc" : StrColName(6) = "Act_Qty" : StrColName(7) = "Act_Rate" : StrColName(8) = "PriUnitId" : StrColName(9) = "PriUOM_Description" : StrColName(10) = "SecUintId" : StrColName(11) = "SecUOM_Description" : StrColName(12) = "SalesQty" : StrColName(13) = "ConQty" : StrColName(14) = "CheckBoxSerialNo" : StrColName(15) = "ReturnQty" : StrColName(16) = "Rate" : StrColName(17) = "RateinAED" : StrColName(18) = "TaxId" : StrColName(19) = "Tax_Description" : StrColName(20) = "Tax_Percentage" : StrColName(21) = "Discount_Percentage" : StrColName(22) = "Amount" : StrColName(23) = "SalesPriRetQty" : StrColName(24) = "SalesSecRetQty" : StrColName(25) = "ItemCode" : StrColName(26) = "GSTPer" : StrColName(27) = "SGSTId" : StrColName(28) = "SGSTLedger" : StrColName(29) = "SGSTPer" : StrColName(30) = "IGSTId" : StrColName(31) = "IGSTLedger" : StrColName(32) = "IGSTPer" : StrColName(33) = "PHSNCode" : StrColName(34) = "ExciseId" : StrColName(35) = "ExcisePer" : StrColName(36) = "ExciseLedger" : StrColName(37) = "RefDC_No" : StrColName(38) = "Sales_Bill_Detail_Id" : StrColName(39) = "OtherDesc" : StrColName(40) = "Pri_ReturnedRate"

        StrColCap(0) = "Category_Id" : StrColCap(1) = "Category_Description" : StrColCap(2) = "Product_Details_Id" : StrColCap(3) = "Product_Details_Description" : StrColCap(4) = "UOM_Id" : StrColCap(5) = "UOM_Desctription" : StrColCap(6) = "Quantity" : StrColCap(7) = "Rate" : StrColCap(8) = "PriUnitId" : StrColCap(9) = "PriUOM_Description" : StrColCap(10) = "SecUintId" : StrColCap(11) = "SecUOM_Description" : StrColCap(12) = "SalesQty" : StrColCap(13) = "ConQty" : StrColCap(14) = "CheckBoxSerialNo" : StrColCap(15) = "ReturnQty" : StrColCap(16) = "Rate" : StrColCap(17) = "RateinAED" : StrColCap(18) = "TaxId" : StrColCap(19) = "Tax_Description" : StrColCap(20) = "Tax_Percentage" : StrColCap(21) = "Discount_Percentage" : StrColCap(22) = "Amount" : StrColCap(23) = "SalesPriRetQty" : StrColCap(24) = "SalesSecRetQty" : StrColCap(25) = "ItemCode" : StrColCap(26) = "GSTPer" : StrColCap(27) = "SGSTId" : StrColCap(28) = "SGSTLedger" : StrColCap(29) = "SGSTPer" : StrColCap(30) = "IGSTId" : StrColCap(31) = "IGSTLedger" : StrColCap(32) = "IGSTPer" : StrColCap(33) = "PHSNCode" : StrColCap(34) = "ExciseId" : StrColCap(35) = "ExcisePer" : StrColCap(36) = "ExciseLedger" : StrColCap(37) = "RefDC_No" : StrColCap(38) = "Sales_Bill_Detail_Id" : StrColCap(39) = "OtherDesc" : StrColCap(40) = "Pri_ReturnedRate"


        StrColWidth(0) = 20 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 250 : StrColWidth(4) = 0 : StrColWidth(5) = 100 : StrColWidth(6) = 100 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 0 : StrColWidth(19) = 0 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0 : StrColWidth(24) = 0 : StrColWidth(25) = 0 : StrColWidth(26) = 0 : StrColWidth(27) = 0 : StrColWidth(28) = 0 : StrColWidth(29) = 0 : StrColWidth(30) = 0 : StrColWidth(31) = 0 : StrColWidth(32) = 0 : StrColWidth(33) = 0 : StrColWidth(34) = 0 : StrColWidth(35) = 0 : StrColWidth(36) = 0 : StrColWidth(37) = 100 : StrColWidth(38) = 0 : StrColWidth(39) = 0 : StrColWidth(40) = 0

        HelpQry = " select PDM.Category_Id,CM.Category_Description,SD.Product_Details_Id,PDM.Product_Details_Description,SD.Act_UOM,UMMM.UOM_Description as ActualUOMDesc,SD.Act_Qty,SD.Act_Rate,PDM.UOM_Id as PriUnitId,UM.UOM_Description as PriUOM_Description, " _
                    & " PDM.Snd_UOM as SecUintId,UMM.UOM_Description as SecUOM_Description,Quantity as SalesQty,PDM.ConQty,CheckBoxSerialNo,Sec_SoldQty as ReturnQty,Rate,RateinAED,SD.TaxId,isnull(TM.Customer_Name,'') as Tax_Description,isnull(SD.VAT_Percentage,0) AS Tax_Percentage," _
                    & "Discount_Percentage, " _
                    & " Amount,Pri_SoldQty as SalesPriRetQty,Sec_SoldQty as SalesSecRetQty,ItemCode,SD.GSTPer,SD.SGSTId,isnull(SGS.Customer_Name,'') as SGSTLedger,SD.SGSTPer,SD.IGSTId,isnull(IGS.Customer_Name,'') as IGSTLedger,SD.IGSTPer,SD.PHSNCode,SD.ExciseId,SD.ExcisePer,isnull(CES.Customer_Name,'') as ExciseLedger,RefDC_No,SD.Sales_Bill_Detail_Id,OtherDesc,isnull(Pri_ReturnedRate,0) as  Pri_ReturnedRate" _
                    & "     from  ELMEVEX_Sales_Bill_Detail as SD left outer join ELMEVEX_Sales_Bill_Header as SH on SD.Sales_Bill_Id = SH.Sales_Bill_Id" _
                    & " left outer join ELMEVEX_Product_Details_MST as PDM on SD.Product_Details_Id= PDM.Product_Details_Id " _
                    & " left outer join ELMEVEX_PRODUCT_CATEGORY_MST as CM on PDM.Category_Id = CM.Category_Id" _
                    & " left outer join ELMEVEX_UOM_MST as UM on PDM.UOM_Id = UM.UOM_Id left outer join " _
                    & "ELMEVEX_UOM_MST as UMM on PDM.Snd_UOM = UMM.UOM_Id" _
                    & " left outer  join ELMEVEX_Customer_MST as TM on SD.TaxId = TM.Customer_Id" _
                    & " left outer join ELMEVEX_UOM_MST as UMMM on SD.Act_UOM = UMMM.UOM_Id " _
                    & " left outer  join ELMEVEX_Customer_MST as SGS on SD.SGSTId = SGS.Customer_Id" _
                    & " left outer  join ELMEVEX_Customer_MST as IGS on SD.IGSTId = IGS.Customer_Id " _
                    & " left outer  join ELMEVEX_Customer_MST as CES on SD.ExciseId= CES.Customer_Id " _
                    & " Where 1=1  "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " order by SH.Sales_Bill_Id desc "
        Dim OBJPopulatecls As New frmHelpmulti
        Dim HelpProduct As New ELMEVEX_ProductDetailsTypeCusRetMutli
        If ProductType = "COLProduct" Then
            If OBJPopulatecls.PopulateControls(3, "Product Details Help", 1, Trim(StrDefText)) = True Then
                OBJPopulatecls.ShowDialog()
            End If
        Else
            If OBJPopulatecls.PopulateControls(25, "Product Details Help", 1, Trim(StrDefText)) = True Then
                OBJPopulatecls.ShowDialog()
            End If
        End If
        OBJPopulatecls.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ReDim HelpProduct.Category_Id(i), HelpProduct.Category_Description(i), HelpProduct.Product_Details_Id(i), HelpProduct.Product_Details_Description(i), HelpProduct.Act_UOM(i), HelpProduct.ActualUOMDesc(i), HelpProduct.Act_Qty(i), HelpProduct.Act_Rate(i), HelpProduct.PriUnitId(i), HelpProduct.PriUOM_Description(i), HelpProduct.SecUintId(i), HelpProduct.SecUOM_Description(i), HelpProduct.SalesQty(i), HelpProduct.ConQty(i), HelpProduct.CheckBoxSerialNo(i), HelpProduct.ReturnQty(i), HelpProduct.Rate(i), HelpProduct.RateinAED(i), HelpProduct.TaxId(i), HelpProduct.Tax_Description(i), HelpProduct.Tax_Percentage(i), HelpProduct.Discount_Percentage(i), HelpProduct.Amount(i), HelpProduct.SalesPriRetQty(i), HelpProduct.SalesSecRetQty(i), HelpProduct.ItemCode(i), HelpProduct.GSTPer(i), HelpProduct.SGSTId(i), HelpProduct.SGSTLedger(i), HelpProduct.SGSTPer(i), HelpProduct.IGSTId(i), HelpProduct.IGSTLedger(i), HelpProduct.IGSTPer(i), HelpProduct.ExciseId(i), HelpProduct.ExciseLedger(i), HelpProduct.ExcisePer(i), HelpProduct.ExcisePer(i), HelpProduct.RefDC_No(i), HelpProduct.Salesdetailid(i), HelpProduct.P_HSNCode(i), HelpProduct.OtherDesc(i), HelpProduct.Pri_ReturnedRate(i)
                For j As Integer = 0 To i
                    HelpProduct.Category_Id(j) = Val(HelpDT.Rows(j).Item("Category_Id"))
                    HelpProduct.Category_Description(j) = Trim(HelpDT.Rows(j).Item("Category_Description"))
                    HelpProduct.Product_Details_Id(j) = Val(HelpDT.Rows(j).Item("Product_Details_Id"))
                    HelpProduct.Product_Details_Description(j) = Trim(HelpDT.Rows(j).Item("Product_Details_Description"))
                    HelpProduct.Act_UOM(j) = Val(HelpDT.Rows(j).Item("Act_UOM"))
                    HelpProduct.ActualUOMDesc(j) = Trim(HelpDT.Rows(j).Item("ActualUOMDesc"))
                    HelpProduct.Act_Qty(j) = Val(HelpDT.Rows(j).Item("Act_Qty"))
                    HelpProduct.Act_Rate(j) = Val(HelpDT.Rows(j).Item("Act_Rate"))
                    HelpProduct.PriUnitId(j) = Val(HelpDT.Rows(j).Item("PriUnitId"))
                    HelpProduct.PriUOM_Description(j) = Trim(HelpDT.Rows(j).Item("PriUOM_Description"))
                    HelpProduct.SecUintId(j) = Val(HelpDT.Rows(j).Item("SecUintId"))
                    HelpProduct.SecUOM_Description(j) = Trim(HelpDT.Rows(j).Item("SecUOM_Description"))
                    HelpProduct.SalesQty(j) = Val(HelpDT.Rows(j).Item("SalesQty"))
                    HelpProduct.ConQty(j) = Val(HelpDT.Rows(j).Item("ConQty"))
                    HelpProduct.CheckBoxSerialNo(j) = Trim(HelpDT.Rows(j).Item("CheckBoxSerialNo"))
                    HelpProduct.ReturnQty(j) = Val(HelpDT.Rows(j).Item("ReturnQty"))
                    HelpProduct.Rate(j) = Val(HelpDT.Rows(j).Item("Rate"))
                    HelpProduct.RateinAED(j) = Val(HelpDT.Rows(j).Item("RateinAED"))
                    HelpProduct.TaxId(j) = Val(HelpDT.Rows(j).Item("TaxId"))
                    HelpProduct.Tax_Description(j) = Trim(HelpDT.Rows(j).Item("Tax_Description"))
                    HelpProduct.Tax_Percentage(j) = Val(HelpDT.Rows(j).Item("Tax_Percentage"))
                    HelpProduct.Discount_Percentage(j) = Val(HelpDT.Rows(j).Item("Discount_Percentage"))
                    HelpProduct.Amount(j) = Val(HelpDT.Rows(j).Item("Amount"))
                    HelpProduct.SalesPriRetQty(j) = Val(HelpDT.Rows(j).Item("SalesPriRetQty"))
                    HelpProduct.SalesSecRetQty(j) = Val(HelpDT.Rows(j).Item("SalesSecRetQty"))
                    HelpProduct.ItemCode(j) = Trim(HelpDT.Rows(j).Item("ItemCode"))
                    HelpProduct.GSTPer(j) = Val(HelpDT.Rows(j).Item("GSTPer"))
                    HelpProduct.SGSTId(j) = Val(HelpDT.Rows(j).Item("SGSTId"))
                    HelpProduct.SGSTLedger(j) = Trim(HelpDT.Rows(j).Item("SGSTLedger"))
                    HelpProduct.SGSTPer(j) = Val(HelpDT.Rows(j).Item("SGSTPer"))
                    HelpProduct.IGSTId(j) = Val(HelpDT.Rows(j).Item("IGSTId"))
                    HelpProduct.IGSTLedger(j) = Trim(HelpDT.Rows(j).Item("IGSTLedger"))
                    HelpProduct.IGSTPer(j) = Val(HelpDT.Rows(j).Item("IGSTPer"))
                    HelpProduct.ExcisePer(j) = Val(HelpDT.Rows(j).Item("ExcisePer"))
                    HelpProduct.ExciseId(j) = Val(HelpDT.Rows(j).Item("ExciseId"))
                    HelpProduct.ExciseLedger(j) = Trim(HelpDT.Rows(j).Item("ExciseLedger"))
                    HelpProduct.RefDC_No(j) = Trim(HelpDT.Rows(j).Item("RefDC_No"))
                    HelpProduct.Salesdetailid(j) = Val(HelpDT.Rows(j).Item("Sales_Bill_Detail_Id"))
                    HelpProduct.P_HSNCode(j) = Trim(HelpDT.Rows(j).Item("PHSNCode"))
                    HelpProduct.OtherDesc(j) = Trim(HelpDT.Rows(j).Item("OtherDesc"))
                    HelpProduct.Pri_ReturnedRate(j) = Val(HelpDT.Rows(j).Item("Pri_ReturnedRate"))
                Next
                HelpProduct.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return HelpProduct
    End Function
    '***********************************
    '*  Purpose : Warehouse wise stock of ELMEVEX_ProductDetailsHelp
    '***********************************
    Public Function ELMEVEX_WareHouseStockPrdDtlMutliHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)
        StrColName(0) = "Category_Id" : StrColName(1) = "Category_Description" : StrColName(2) = "Product_Details_Id" : StrColName(3) = "Product_Details_Description" : StrColName(4) = "Product_Details_Code" : StrColName(5) = "UOM_Id" : StrColName(6) = "UOM_Description" : StrColName(7) = "Snd_UOM" : StrColName(8) = "SUOM_Description" : StrColName(9) = "CheckBoxSerialNo" : StrColName(10) = "ConQty" : StrColName(11) = "ItemCode"

        StrColCap(0) = "Category Id" : StrColCap(1) = "Category_Description" : StrColCap(2) = "Product Id" : StrColCap(3) = "Product Description" : StrColCap(4) = "Product Code" : StrColCap(5) = "UOM Id" : StrColCap(6) = "UOM_Description" : StrColCap(7) = "Snd_UOM" : StrColCap(8) = "SUOM_Description" : StrColCap(9) = "CheckBoxSerialNo" : StrColCap(10) = "ConQty" : StrColCap(11) = "ItemCode"

        StrColWidth(0) = 20 : StrColWidth(1) = 180 : StrColWidth(2) = 0 : StrColWidth(3) = 280 : StrColWidth(4) = 0 : StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0

        HelpQry = " select Category_id,Category_Description,Product_Details_Id,Product_Details_Description,Product_Details_Code,UOM_Id,UOM_Description,Snd_UOM, " _
                    & " SUOM_Description,CheckBoxSerialNo,ConQty,V.ItemCode from ELMEVEX_View_Product_Details_Stock as V where 1=1"
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim OBJPopulatecls As New frmHelpmulti
        Dim HelpProduct As New ELMEVEX_ProductDetailsTypeMutli
        If ProductType = "COLProduct" Then
            If OBJPopulatecls.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText)) = True Then
                OBJPopulatecls.ShowDialog()
            End If
        Else
            If OBJPopulatecls.PopulateControls(18, "Product Details Help", 1, Trim(StrDefText)) = True Then
                OBJPopulatecls.ShowDialog()
            End If
        End If
        OBJPopulatecls.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ReDim HelpProduct.Product_Details_Id(i), HelpProduct.Product_Details_Description(i), HelpProduct.Product_Details_Code(i), HelpProduct.Category_Id(i), HelpProduct.Category_Description(i), HelpProduct.UOM_Id(i), HelpProduct.UOM_Description(i), HelpProduct.Snd_UOM(i), HelpProduct.SUOM_Description(i), HelpProduct.CheckBoxSerialNo(i), HelpProduct.ConQty(i), HelpProduct.ItemCode(i)
                For j As Integer = 0 To i
                    HelpProduct.Product_Details_Id(j) = Val(HelpDT.Rows(j).Item("Product_Details_Id"))
                    HelpProduct.Product_Details_Description(j) = Trim(HelpDT.Rows(j).Item("Product_Details_Description"))
                    HelpProduct.Product_Details_Code(j) = Val(HelpDT.Rows(j).Item("Product_Details_Code"))
                    HelpProduct.Category_Id(j) = Val(HelpDT.Rows(j).Item("Category_Id"))
                    HelpProduct.Category_Description(j) = Trim(HelpDT.Rows(j).Item("Category_Description"))
                    HelpProduct.UOM_Id(j) = Val(HelpDT.Rows(j).Item("UOM_Id"))
                    HelpProduct.UOM_Description(j) = Trim(HelpDT.Rows(j).Item("UOM_Description"))
                    HelpProduct.Snd_UOM(j) = Val(HelpDT.Rows(j).Item("Snd_UOM"))
                    HelpProduct.SUOM_Description(j) = Trim(HelpDT.Rows(j).Item("SUOM_Description"))
                    HelpProduct.CheckBoxSerialNo(j) = Trim(HelpDT.Rows(j).Item("CheckBoxSerialNo"))
                    HelpProduct.ConQty(j) = Val(HelpDT.Rows(j).Item("ConQty"))
                    HelpProduct.ItemCode(j) = Trim(HelpDT.Rows(j).Item("ItemCode"))
                Next
                HelpProduct.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return HelpProduct
    End Function

End Class
End Namespace
