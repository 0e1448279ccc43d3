' Lets the user pick a product that appears on at least one quotation line from a help dialog, and
' returns that product's details. Before the frmHelp dialog opens, the method fills the shared
' fields StrColName, StrColCap, StrColWidth and HelpQry, using parallel arrays where index i of
' each describes the same result column. After the dialog closes it reads the first row of the
' shared HelpDT table as the selection. Each column of that row is copied into an
' ELMEVEX_ProductDetailsType, converted to a number or a trimmed string.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports ADODB

Namespace ELMEVEX
Partial Public Class clsGblSearch

    Public Function ELMEVEX_GetProductFromQuotation(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' The three arrays follow the SELECT list order of HelpQry, so adding or moving a column
        ' means changing all three arrays and the query together.
        StrColName = New Object(23) {}
        StrColCap = New Object(23) {}
        StrColWidth = New Object(23) {}
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "Product_Details_Description"
        StrColName(2) = "Product_Details_Code"
        StrColName(3) = "Category_Id"
        StrColName(4) = "Category_Description"
        StrColName(5) = "UOM_Id"
        StrColName(6) = "UOM_Description"
        StrColName(7) = "Tax_Id"
        StrColName(8) = "Tax_Description"
        StrColName(9) = "Tax_Percentage"
        StrColName(10) = "Brand"
        StrColName(11) = "Purchase_Rate"
        StrColName(12) = "Sales_Rate"
        StrColName(13) = "Openning_Balance"
        StrColName(14) = "Purchase_Qty"
        StrColName(15) = "Sales_Qty"
        StrColName(16) = "Qty_On_Hand"
        StrColName(17) = "Active"
        StrColName(18) = "ItemCode"
        StrColName(19) = "CheckBoxSerialNo"
        StrColName(20) = "Sec_Purchase_Rate"
        StrColName(21) = "SUOM_Description"
        StrColName(22) = "Snd_UOM"


        StrColCap(0) = "Product Id"
        StrColCap(1) = "Product Description"
        StrColCap(2) = "Product Code"
        StrColCap(3) = "Category Id"
        StrColCap(4) = "Category"
        StrColCap(5) = "UOM Id"
        StrColCap(6) = "UOM "
        StrColCap(7) = "Tax Id"
        StrColCap(8) = "Tax "
        StrColCap(9) = "Tax Percentage"
        StrColCap(10) = "Brand"
        StrColCap(11) = "Purchase Rate"
        StrColCap(12) = "Sales Rate"
        StrColCap(13) = "Openning Balance"
        StrColCap(14) = "Purchase Qty"
        StrColCap(15) = "Sales Qty"
        StrColCap(16) = "Stock Qty"
        StrColCap(17) = "Active"
        StrColCap(18) = "ItemCode"
        StrColCap(19) = "CheckBoxSerialNo"
        StrColCap(20) = "Sec_Purchase_Rate"
        StrColCap(21) = "SUOM_Description"
        StrColCap(22) = "Snd_UOM"


        ' Only the description (300), category (80) and UOM (80) columns get a nonzero width.
        StrColWidth(0) = 0
        StrColWidth(1) = 300
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 80
        StrColWidth(5) = 0
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0

        HelpQry = " select distinct V.Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id," & _
                  "Category_Description,V.UOM_Id,  UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,isnull(B.Brand,'') as Brand," & _
                  "Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty,  Sales_Qty,Qty_On_Hand,V.Active,ItemCode,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM " & _
                  " from ELMEVEX_View_Product_Details as V" & _
                  " left outer join ELMEVEX_Brand_MST as B" & _
                  " on V.Brand_Id=B.Brand_Id," & _
                  "ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD Where 1=1 and " & _
                  " QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "
        ' StrCond is appended straight after the join conditions, so a caller's filter must start
        ' with a space and a connective such as " and ...". An empty StrCond adds no extra filter.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry + " Order by Product_Details_Description "
        ' If HelpDT has no rows, the function exits and returns this value.
        ELMEVEX_GetProductFromQuotation = Nothing
        Dim Ps As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. StrDefText is trimmed
        ' before it is passed.
        If Ps.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) Then
            Ps.ShowDialog()
        End If
        With Ps
            Try
                If HelpDT.Rows.Count = 0 Then
                    ' Exit Function inside Try still runs the Finally block, so the form is
                    ' disposed on this path too.
                    Exit Function
                End If
                ELMEVEX_GetProductFromQuotation.Ret = True
                ' Val reads the leading number of a value. For example, "12.5 kg" gives 12.5 and
                ' text with no leading digits gives 0.
                ELMEVEX_GetProductFromQuotation.Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                ELMEVEX_GetProductFromQuotation.Product_Details_Description = Trim(HelpDT.Rows(0).Item("Product_Details_Description"))
                ELMEVEX_GetProductFromQuotation.Product_Details_Code = Val(HelpDT.Rows(0).Item("Product_Details_Code"))
                ELMEVEX_GetProductFromQuotation.Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                ' Appending "" makes a DBNull column become an empty string before Trim, so
                ' nullable text columns come back as "" rather than failing.
                ELMEVEX_GetProductFromQuotation.Category_Description = Trim(HelpDT.Rows(0).Item("Category_Description") & "")
                ELMEVEX_GetProductFromQuotation.UOM_Id = Val(HelpDT.Rows(0).Item("UOM_Id"))
                ELMEVEX_GetProductFromQuotation.UOM_Description = Trim(HelpDT.Rows(0).Item("UOM_Description") & "")
                ELMEVEX_GetProductFromQuotation.Tax_Id = Val(HelpDT.Rows(0).Item("Tax_Id"))
                ELMEVEX_GetProductFromQuotation.Tax_Description = Trim(HelpDT.Rows(0).Item("Tax_Description") & "")
                ELMEVEX_GetProductFromQuotation.Tax_Percentage = Val(HelpDT.Rows(0).Item("Tax_Percentage"))
                ELMEVEX_GetProductFromQuotation.Brand = Trim(HelpDT.Rows(0).Item("Brand"))
                ' The "#0.00" format rounds to two decimals and keeps a leading zero. For example,
                ' 12.5 becomes "12.50" and 0.456 becomes "0.46".
                ELMEVEX_GetProductFromQuotation.Purchase_Rate = Format(Val(HelpDT.Rows(0).Item("Purchase_Rate")), "#0.00")
                ELMEVEX_GetProductFromQuotation.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0).Item("Sales_Rate"))), "#0.00")
                ELMEVEX_GetProductFromQuotation.Openning_Balance = Val(HelpDT.Rows(0).Item("Openning_Balance"))
                ELMEVEX_GetProductFromQuotation.Purchase_Qty = Val(HelpDT.Rows(0).Item("Purchase_Qty"))
                ELMEVEX_GetProductFromQuotation.Sales_Qty = Val(HelpDT.Rows(0).Item("Sales_Qty"))
                ELMEVEX_GetProductFromQuotation.Qty_On_Hand = Val(HelpDT.Rows(0).Item("Qty_On_Hand"))
                ELMEVEX_GetProductFromQuotation.Active = Trim(HelpDT.Rows(0).Item("Active") & "")
                ELMEVEX_GetProductFromQuotation.ItemCode = Trim(HelpDT.Rows(0).Item("ItemCode") & "")
                ELMEVEX_GetProductFromQuotation.CheckBoxSerialNo = Trim(HelpDT.Rows(0).Item("CheckBoxSerialNo") & "")
                ELMEVEX_GetProductFromQuotation.Sec_Purchase_Rate = Trim(HelpDT.Rows(0).Item("Sec_Purchase_Rate"))
                ELMEVEX_GetProductFromQuotation.Snd_UOM = Val(HelpDT.Rows(0).Item("Snd_UOM"))
                ELMEVEX_GetProductFromQuotation.SUOM_Description = Trim(HelpDT.Rows(0).Item("SUOM_Description") & "")

            Catch ex As Exception
                ' Any failure while reading the row discards the partly filled result. The full
                ' exception text is then shown to the user.
                ELMEVEX_GetProductFromQuotation = Nothing
                MsgBox(ex.ToString)
            Finally
                Ps.Dispose()
            End Try
        End With
    End Function
End Class
End Namespace
