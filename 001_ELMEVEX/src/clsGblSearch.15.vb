' Opens a product lookup dialog and copies the rows the user picks into a structure of parallel
' arrays. It first fills the shared column name, caption and width arrays and builds the shared
' HelpQry SQL text, because both must be in place before a form's PopulateControls is called.
' CheckSingleProduct then chooses between the multi-select frmHelpmulti and the single-select
' frmHelp, and ProductType chooses the search column. After the dialog, the method reads the
' shared HelpDT table and converts each of its rows into one index of the returned arrays.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing.Printing
Imports CrystalDecisions.Windows.Forms

Namespace ELMEVEX
Partial Public Class clsGblSearch
    ''' <summary>
    ''' StrDefText is trimmed and handed to the form as starting text. StrCond is concatenated
    ''' straight after the CompanyId filter, so it must be valid SQL that continues the WHERE
    ''' clause, such as " and Category_Id=5". The result's Ret is set True only when every row of
    ''' HelpDT has been copied. On an empty selection or an exception, Ret keeps its default and the
    ''' arrays stay Nothing.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsMutliHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", _
                                           Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli
        Dim StockUpdate, With_Inventory, IsStockApplicable
        ' New Object(40) gives 41 slots, indexes 0 to 40, and only 0 to 38 are filled below. Fresh
        ' arrays are assigned on each call, so columns from an earlier lookup do not carry over.
        StrColName = New Object(40) {}
        StrColCap = New Object(40) {}
        StrColWidth = New Object(40) {}

        ' Index i in StrColName, StrColCap and StrColWidth describes the same column. The names
        ' match the aliases the query returns, for example index 13 "MRP" for MRP_Rate AS Mrp, so
        ' the order and the query's select list must change together.
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "ItemCode"
        StrColName(2) = "Product_Details_Description"
        StrColName(3) = "Product_Details_Code"
        StrColName(4) = "PHSNCode"
        StrColName(5) = "Category_Id"
        StrColName(6) = "Category_Description"
        StrColName(7) = "UOM_Id"
        StrColName(8) = "UOM_Description"
        StrColName(9) = "Tax_Id"
        StrColName(10) = "Tax_Description"
        StrColName(11) = "Tax_Percentage"
        StrColName(12) = "Brand_Id"
        StrColName(13) = "MRP"
        StrColName(14) = "Purchase_Rate"
        StrColName(15) = "Sales_Rate"
        StrColName(16) = "Openning_Balance"
        StrColName(17) = "Purchase_Qty"
        StrColName(18) = "Sales_Qty"
        StrColName(19) = "Qty_On_Hand"
        StrColName(20) = "Active"
        StrColName(21) = "Brand"
        StrColName(22) = "CheckBoxSerialNo"
        StrColName(23) = "WarrantyYears"
        StrColName(24) = "WarrantyMonths"
        StrColName(25) = "CheckGNL"
        StrColName(26) = "ConQty"
        StrColName(27) = "Snd_UOM"
        StrColName(28) = "SUOM_Description"
        StrColName(29) = "Sec_Purchase_Rate"
        StrColName(30) = "ProcessRate"
        StrColName(31) = "CGSTPer"
        StrColName(32) = "SGSTPer"
        StrColName(33) = "Quantity"
        StrColName(34) = "DisPer"
        StrColName(35) = "Quotation_Rate"
        StrColName(36) = "ExcisePer"
        StrColName(37) = "ExciseId"
        StrColName(38) = "OtherDesc"

        ' Most captions repeat the column name. Only indexes 0, 2, 3, 8 and 11 show friendlier
        ' header text.
        StrColCap(0) = "Product Id"
        StrColCap(1) = "ItemCode"
        StrColCap(2) = "Product Description"
        StrColCap(3) = "Product Code"
        StrColCap(4) = "PHSNCode"
        StrColCap(5) = "Category_Id"
        StrColCap(6) = "Category_Description"
        StrColCap(7) = "UOM_Id"

        StrColCap(8) = "UOM"
        StrColCap(9) = "Tax_Id"
        StrColCap(10) = "Tax_Description"
        StrColCap(11) = "Tax"
        StrColCap(12) = "Brand_Id"
        StrColCap(13) = "MRP"
        StrColCap(14) = "Purchase_Rate"
        StrColCap(15) = "Sales_Rate"
        StrColCap(16) = "Openning_Balance"
        StrColCap(17) = "Purchase_Qty"
        StrColCap(18) = "Sales_Qty"
        StrColCap(19) = "Qty_On_Hand"
        StrColCap(20) = "Active"
        StrColCap(21) = "Brand"
        StrColCap(22) = "CheckBoxSerialNo"
        StrColCap(23) = "WarrantyYears"
        StrColCap(24) = "WarrantyMonths"
        StrColCap(25) = "CheckGNL"
        StrColCap(26) = "ConQty"
        StrColCap(27) = "Snd_UOM"
        StrColCap(28) = "SUOM_Description"
        StrColCap(29) = "Sec_Purchase_Rate"
        StrColCap(30) = "ProcessRate"
        StrColCap(31) = "CGSTPer"
        StrColCap(32) = "SGSTPer"
        StrColCap(33) = "Quantity"
        StrColCap(34) = "DisPer"
        StrColCap(35) = "Quotation_Rate"
        StrColCap(36) = "ExcisePer"
        StrColCap(37) = "ExciseId"
        StrColCap(38) = "OtherDesc"


        ' The Product Id column gets a width of 50 only in multi-select mode (CheckSingleProduct
        ' "N") and 0 otherwise.
        If CheckSingleProduct = "N" Then
            StrColWidth(0) = 50
        Else
            StrColWidth(0) = 0
        End If
        ' The widths of ItemCode (1) and Product_Details_Code (3) are complementary: with
        ' CheckProductCodeRequired "Y" column 3 gets 100 and column 1 gets 0, otherwise the
        ' reverse. This matches the column index 3 or 1 passed to PopulateControls further down.
        If CheckProductCodeRequired = "Y" Then
            StrColWidth(1) = 0
        Else
            StrColWidth(1) = 100
        End If

        StrColWidth(2) = 250

        If CheckProductCodeRequired = "Y" Then
            StrColWidth(3) = 100
        Else
            StrColWidth(3) = 0
        End If
        ' Apart from columns 0 to 3, only UOM (8, width 40), Tax (11, width 40), Purchase_Rate
        ' (14, width 80), Sales_Qty (18, width 100) and Active (20, width 100) get a nonzero
        ' width.
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 40
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 40
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 80
        StrColWidth(15) = 0
        StrColWidth(16) = 0

        StrColWidth(17) = 0
        StrColWidth(18) = 100
        StrColWidth(19) = 0
        StrColWidth(20) = 100
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0
        StrColWidth(30) = 0
        StrColWidth(31) = 0
        StrColWidth(32) = 0
        StrColWidth(33) = 0
        StrColWidth(34) = 0
        StrColWidth(35) = 0
        StrColWidth(36) = 0
        StrColWidth(37) = 0
        StrColWidth(38) = 0

        ' A local structure whose array fields start as Nothing until the ReDim block runs. It is
        ' returned in that state when nothing is selected.
        Dim ELMEVEX_ProductDetailsMutli As ELMEVEX_ProductDetailsTypeMutli

        ' Parameters are read per company and branch and upper-cased, so the later comparisons
        ' with "N" and "Y" ignore case.
        StockUpdate = UCase(gblParameterValue("SalesBillBasedStockUpdate", gblCompDet.CompanyId, gblBranchId)) '16-FEB-10
        With_Inventory = UCase(gblParameterValue("With_Inventory", gblCompDet.CompanyId, gblBranchId))
        IsStockApplicable = UCase(gblParameterValue("IsStockApplicable", gblCompDet.CompanyId, gblBranchId))
        Dim StrStockCheck As String
        Dim svcStockCheck As New ELMEVEX.WovenServ.WovenService
        ' IsStockApplicable selects one of three paths. "N" queries the non-stock view with
        ' Qty_On_Hand fixed at 0 and no grouping. "Y" first runs USP_GetStock through the service
        ' and then uses the grouped stock query. Any other value, including a missing parameter,
        ' uses the grouped query without calling the procedure.
        If IsStockApplicable = "N" Then
            ' Tax_Percentage, CGSTPer and SGSTPer are returned uncast.
            HelpQry = " select distinct Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code," _
                    & "PHSNCode,Category_Id,Category_Description,UOM_Id," _
                    & "  UOM_Description,isnull(Tax_Id,0) as Tax_Id,Tax_Description," _
                    & "Tax_Percentage as Tax_Percentage,isnull(V.Brand_Id,0) as Brand_Id,MRP_Rate AS Mrp," _
                    & "convert(numeric(18,3),Purchase_Rate) as Purchase_Rate," _
                    & "Sales_Rate,Openning_Balance,Purchase_Qty," _
                    & "  Sales_Qty,0 as Qty_On_Hand,V.Active,isnull(v.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths,CheckGNL,ConQty,Snd_UOM,SUOM_Description,Sec_Purchase_Rate,ProcessRate,CGSTPer,SGSTPer,0 as  Quantity,0 as DisPer,0 as Quotation_Rate,0 as ExcisePer,0 as ExciseId, '' as OtherDesc from ELMEVEX_View_Product_Details_ForAllTransNonStock as V Where 1=1 and CompanyId= " & gblCompDet.CompanyId & StrCond
        Else
            If IsStockApplicable = "Y" Then
                StrQuery = "USP_GetStock"
                ' The procedure runs before HelpQry is built and its result is kept as the
                ' OuterXml text in StrStockCheck.
                StrStockCheck = svcStockCheck.ExecuteQuery(StrQuery).OuterXml
            End If
            ' Qty_On_Hand is isnull(sum(Stock),0), so several stock rows for one product collapse
            ' into one line. For example, rows of 5 and -2 give 3, and a product whose Stock
            ' values are all NULL gives 0. StrCond is placed before GROUP BY, so it filters rows
            ' before they are summed. Every non-aggregated column in the select list must also
            ' appear in the GROUP BY list.
            HelpQry = " select distinct Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code," _
                    & "PHSNCode,Category_Id,Category_Description,UOM_Id," _
                    & "  UOM_Description,isnull(Tax_Id,0) as Tax_Id,Tax_Description," _
                    & "Tax_Percentage as Tax_Percentage,isnull(V.Brand_Id,0) as Brand_Id,MRP_Rate AS Mrp," _
                    & "convert(numeric(18,3),Purchase_Rate) as Purchase_Rate," _
                    & "Sales_Rate,Openning_Balance,Purchase_Qty," _
                    & "  Sales_Qty,isnull(sum(Stock),0) as Qty_On_Hand,V.Active,isnull(v.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths,CheckGNL,ConQty,Snd_UOM,SUOM_Description,Sec_Purchase_Rate,ProcessRate,CGSTPer,SGSTPer,0 as  Quantity,0 as DisPer,0 as Quotation_Rate,0 as ExcisePer,0 as ExciseId,'' as OtherDesc from ELMEVEX_View_Product_Details_ForAllTrans as V Where 1=1 and CompanyId= " & gblCompDet.CompanyId & StrCond & " Group by Product_Details_Id,Product_Details_Description,Product_Details_Code," _
                    & "PHSNCode,Category_Id,Category_Description,UOM_Id," _
                    & "  UOM_Description,Tax_Id,Tax_Description," _
                    & "Tax_Percentage,Brand,MRP_Rate,Purchase_Rate,Sec_Purchase_Rate," _
                    & "Sales_Rate,Openning_Balance,Purchase_Qty," _
                    & "Sales_Qty,v.Active,ItemCode,CheckBoxSerialNo,SUOM_Description, Snd_UOM,ConQty,Brand_Id,WarrantyYears,WarrantyMonths,ProcessRate,CheckGNL,CGSTPer,SGSTPer"
        End If
        HelpQry = HelpQry

        ' The ORDER BY is appended after both paths, so in the stock query it follows the GROUP
        ' BY. The rows offered are sorted by description, A to Z.
        HelpQry = HelpQry & " Order by Product_Details_Description asc"

        ' Both forms are created on every call but only one can be shown. Both are disposed
        ' straight after the dialog.
        Dim frm As New frmHelpmulti
        Dim frm1 As New frmHelp

        ' The first argument of PopulateControls is an index into StrColName: 1 is ItemCode, 2 is
        ' the description and 3 is the product code. In multi-select mode, a ProductType other
        ' than "COLItemCode" or "COLProduct" shows no dialog at all. The single-select branch
        ' below instead falls back to the description column.
        If CheckSingleProduct = "N" Then
            If ProductType = "COLItemCode" Then
                If CheckProductCodeRequired = "Y" Then
                    ' ShowDialog runs only when PopulateControls returns True. If it returns
                    ' False, no form is shown and the method goes on to read HelpDT as it stands.
                    If frm.PopulateControls(3, "Product Details Help", 1, Trim(StrDefText)) = True Then
                        frm.ShowDialog()
                    End If
                Else
                    If frm.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText)) = True Then
                        frm.ShowDialog()
                    End If
                End If
            ElseIf ProductType = "COLProduct" Then
                If frm.PopulateControls(2, "Product Details Help", 1, Trim(StrDefText)) = True Then
                    frm.ShowDialog()
                End If
            End If
        Else
            If ProductType = "COLProduct" Then
                ' The single-select form takes a fifth argument, True, that the multi-select calls
                ' do not pass.
                If frm1.PopulateControls(2, "Product Details Help", 1, Trim(StrDefText), True) = True Then
                    frm1.ShowDialog()
                End If
            ElseIf ProductType = "COLItemCode" Then
                ' IIf picks the column in one expression. "Y" gives 3 (Product_Details_Code) and
                ' anything else gives 1 (ItemCode), matching the widths set earlier.
                If frm1.PopulateControls(IIf(CheckProductCodeRequired = "Y", 3, 1), "Product Details Help", 1, Trim(StrDefText), True) = True Then
                    frm1.ShowDialog()
                End If
            Else
                If frm1.PopulateControls(2, "Product Details Help", 1, Trim(StrDefText), True) = True Then
                    frm1.ShowDialog()
                End If
            End If
        End If
        frm.Dispose()
        frm1.Dispose()

        Try
            Dim I As Integer
            ' Zero rows means nothing was selected. Exit Try skips the copy, so Ret stays unset
            ' and callers must check Ret before indexing any array. If HelpDT is Nothing, reading
            ' Rows throws and the Catch handles it.
            If HelpDT.Rows.Count = 0 Then
                Exit Try
            End If
            ReDim ELMEVEX_ProductDetailsMutli.Product_Details_Id(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.ItemCode(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Product_Details_Description(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Product_Details_Code(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.P_HSNCode(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.mRP_Rate(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Category_Id(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Category_Description(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.UOM_Id(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.UOM_Description(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Tax_Id(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Tax_Description(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Tax_Percentage(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Brand_Id(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Purchase_Rate(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Sales_Rate(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Openning_Balance(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Purchase_Qty(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Sales_Qty(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Qty_On_Hand(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Active(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Brand(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.CheckBoxSerialNo(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.WarrantyYears(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.WarrantyMonths(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.CheckG(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.ConQty(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Snd_UOM(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.SUOM_Description(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Sec_Purchase_Rate(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.ProcessRate(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.CGSTPer(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.SGSTPer(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Quantity(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.DisPer(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.Quotation_Rate(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.ExcisePer(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.ExciseId(HelpDT.Rows.Count - 1)
            ReDim ELMEVEX_ProductDetailsMutli.OtherDesc(HelpDT.Rows.Count - 1)
            For I = 0 To HelpDT.Rows.Count - 1
                ' Val turns numeric text into a number and stops at the first character it cannot
                ' read. For example, "12abc" gives 12 and text with no leading digits gives 0.
                ' Trim is used for fields kept as text.
                ELMEVEX_ProductDetailsMutli.Product_Details_Id(I) = Val(HelpDT.Rows(I).Item("Product_Details_Id"))
                ELMEVEX_ProductDetailsMutli.ItemCode(I) = Trim(HelpDT.Rows(I).Item("ItemCode"))
                ELMEVEX_ProductDetailsMutli.Product_Details_Description(I) = Trim(HelpDT.Rows(I).Item("Product_Details_Description"))
                ELMEVEX_ProductDetailsMutli.Product_Details_Code(I) = Val(HelpDT.Rows(I).Item("Product_Details_Code"))
                ELMEVEX_ProductDetailsMutli.P_HSNCode(I) = Trim(HelpDT.Rows(I).Item("PHSNCode"))
                ELMEVEX_ProductDetailsMutli.Category_Id(I) = Val(HelpDT.Rows(I).Item("Category_Id"))
                ELMEVEX_ProductDetailsMutli.Category_Description(I) = Trim(HelpDT.Rows(I).Item("Category_Description"))
                ELMEVEX_ProductDetailsMutli.UOM_Id(I) = Val(HelpDT.Rows(I).Item("UOM_Id"))
                ELMEVEX_ProductDetailsMutli.UOM_Description(I) = Trim(HelpDT.Rows(I).Item("UOM_Description"))
                ELMEVEX_ProductDetailsMutli.Tax_Id(I) = Val(HelpDT.Rows(I).Item("Tax_Id"))
                ELMEVEX_ProductDetailsMutli.Tax_Description(I) = Trim(HelpDT.Rows(I).Item("Tax_Description"))
                ELMEVEX_ProductDetailsMutli.Tax_Percentage(I) = Val(HelpDT.Rows(I).Item("Tax_Percentage"))
                ELMEVEX_ProductDetailsMutli.Brand_Id(I) = Val(HelpDT.Rows(I).Item("Brand_Id"))
                ' The MRP passes through a two-decimal string before it is stored. For example,
                ' 12.5 becomes "12.50" and 0 becomes "0.00".
                ELMEVEX_ProductDetailsMutli.mRP_Rate(I) = Format(Val(HelpDT.Rows(I).Item("Mrp")), "#0.00")
                ELMEVEX_ProductDetailsMutli.Purchase_Rate(I) = Val(HelpDT.Rows(I).Item("Purchase_Rate"))

                ' Sales_Rate is trimmed before Val and then formatted the same way as the MRP,
                ' with two decimals.
                ELMEVEX_ProductDetailsMutli.Sales_Rate(I) = Format(Val(Trim(HelpDT.Rows(I).Item("Sales_Rate"))), "#0.00")
                ELMEVEX_ProductDetailsMutli.Openning_Balance(I) = Val(HelpDT.Rows(I).Item("Openning_Balance"))
                ELMEVEX_ProductDetailsMutli.Purchase_Qty(I) = Val(HelpDT.Rows(I).Item("Purchase_Qty"))
                ELMEVEX_ProductDetailsMutli.Sales_Qty(I) = Val(HelpDT.Rows(I).Item("Sales_Qty"))
                ELMEVEX_ProductDetailsMutli.Qty_On_Hand(I) = Val(HelpDT.Rows(I).Item("Qty_On_Hand"))
                ELMEVEX_ProductDetailsMutli.Active(I) = Trim(HelpDT.Rows(I).Item("Active"))
                ELMEVEX_ProductDetailsMutli.Brand(I) = Trim(HelpDT.Rows(I).Item("Brand"))
                ELMEVEX_ProductDetailsMutli.CheckBoxSerialNo(I) = Trim(HelpDT.Rows(I).Item("CheckBoxSerialNo"))
                ELMEVEX_ProductDetailsMutli.WarrantyYears(I) = Val(HelpDT.Rows(I).Item("WarrantyYears"))
                ELMEVEX_ProductDetailsMutli.WarrantyMonths(I) = Val(HelpDT.Rows(I).Item("WarrantyMonths"))
                ' The query column CheckGNL is stored in the field named CheckG.
                ELMEVEX_ProductDetailsMutli.CheckG(I) = Trim(HelpDT.Rows(I).Item("CheckGNL"))
                ELMEVEX_ProductDetailsMutli.ConQty(I) = Val(HelpDT.Rows(I).Item("ConQty"))
                ELMEVEX_ProductDetailsMutli.Snd_UOM(I) = Val(HelpDT.Rows(I).Item("Snd_UOM"))
                ELMEVEX_ProductDetailsMutli.SUOM_Description(I) = Trim(HelpDT.Rows(I).Item("SUOM_Description"))
                '02-MAR-2010
                ELMEVEX_ProductDetailsMutli.Sec_Purchase_Rate(I) = Trim(HelpDT.Rows(I).Item("Sec_Purchase_Rate"))
                ELMEVEX_ProductDetailsMutli.ProcessRate(I) = Trim(HelpDT.Rows(I).Item("ProcessRate"))

                ELMEVEX_ProductDetailsMutli.CGSTPer(I) = Val(HelpDT.Rows(I).Item("CGSTPer"))
                ELMEVEX_ProductDetailsMutli.SGSTPer(I) = Val(HelpDT.Rows(I).Item("SGSTPer"))
                ' Quantity, DisPer, Quotation_Rate, ExcisePer and ExciseId are constant 0 in both
                ' queries, so these arrays always hold zeros when they are first returned.
                ELMEVEX_ProductDetailsMutli.Quantity(I) = Val(HelpDT.Rows(I).Item("Quantity"))
                ELMEVEX_ProductDetailsMutli.DisPer(I) = Val(HelpDT.Rows(I).Item("DisPer"))
                ELMEVEX_ProductDetailsMutli.Quotation_Rate(I) = Val(HelpDT.Rows(I).Item("Quotation_Rate"))
                ELMEVEX_ProductDetailsMutli.ExcisePer(I) = Val(HelpDT.Rows(I).Item("ExcisePer"))
                ELMEVEX_ProductDetailsMutli.ExciseId(I) = Val(HelpDT.Rows(I).Item("ExciseId"))
                ELMEVEX_ProductDetailsMutli.OtherDesc(I) = Trim(HelpDT.Rows(I).Item("OtherDesc"))
            Next
            ' Ret is set only after the loop completes. An exception partway through leaves the
            ' arrays partly filled and Ret unset.
            ELMEVEX_ProductDetailsMutli.Ret = True
        Catch ex As Exception
            ' The exception text is shown in a message box and not rethrown, so the method still
            ' returns the structure in whatever state the copy reached.
            MsgBox(ex.ToString)
        End Try
        Return ELMEVEX_ProductDetailsMutli
    End Function
End Class
End Namespace
