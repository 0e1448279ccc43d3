' Lets the user pick a product that appears on a quotation, through a modal help form, and returns
' the chosen row as an ELMEVEX_ProductDetailsType. Both functions follow the same order: fill the
' class-level StrColName, StrColCap and StrColWidth arrays and the HelpQry text, open frmHelp,
' dispose it, then copy the first row of the class-level HelpDT table into the result. Because
' these fields are shared rather than passed, they are assigned before the form is built, and
' HelpDT is read only after the dialog has closed. The two functions differ in the view they
' query, in duplicate handling, in how the stock quantity is filled and in the first argument
' passed to PopulateControls.
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lists products linked by a detail row to a quotation header, using the product details view
    ''' left-joined to the brand master. StrDefText is trimmed and handed to the help form. StrCond
    ''' is appended to the WHERE clause as it is given.
    ''' </summary>
    Public Function ELMEVEX_GetProductFromQuotation_ItemCode(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' ReDim 23 makes 24 slots, 0 to 23, and resets the arrays for this call. Only 0 to 22 are
        ' filled below, so slot 23 stays unassigned.
        ReDim StrColName(23) : ReDim StrColCap(23) : ReDim StrColWidth(23)
        ' Each name must match a column name produced by the SELECT below, in the same position as
        ' its caption and width.
        StrColName(0) = "Product_Details_Id" : StrColName(1) = "Product_Details_Description" : StrColName(2) = "Product_Details_Code" : StrColName(3) = "Category_Id"
        StrColName(4) = "Category_Description" : StrColName(5) = "UOM_Id" : StrColName(6) = "UOM_Description" : StrColName(7) = "Tax_Id" : StrColName(8) = "Tax_Description"
        StrColName(9) = "Tax_Percentage" : StrColName(10) = "Brand" : StrColName(11) = "Purchase_Rate" : StrColName(12) = "Sales_Rate" : StrColName(13) = "Openning_Balance"
        StrColName(14) = "Purchase_Qty" : StrColName(15) = "Sales_Qty" : StrColName(16) = "Qty_On_Hand" : StrColName(17) = "Active" : StrColName(18) = "ItemCode"
        StrColName(19) = "CheckBoxSerialNo" : StrColName(20) = "Sec_Purchase_Rate" : StrColName(21) = "SUOM_Description" : StrColName(22) = "Snd_UOM"

        ' Captions run parallel to StrColName by index. For example, Qty_On_Hand at index 16 is
        ' shown as "Stock Qty".
        StrColCap(0) = "Product Id" : StrColCap(1) = "Product Description" : StrColCap(2) = "Product Code" : StrColCap(3) = "Category Id"
        StrColCap(4) = "Category" : StrColCap(5) = "UOM Id" : StrColCap(6) = "UOM " : StrColCap(7) = "Tax Id" : StrColCap(8) = "Tax "
        StrColCap(9) = "Tax Percentage" : StrColCap(10) = "Brand" : StrColCap(11) = "Purchase Rate" : StrColCap(12) = "Sales Rate" : StrColCap(13) = "Openning Balance"
        StrColCap(14) = "Purchase Qty" : StrColCap(15) = "Sales Qty" : StrColCap(16) = "Stock Qty" : StrColCap(17) = "Active" : StrColCap(18) = "ItemCode"
        StrColCap(19) = "CheckBoxSerialNo" : StrColCap(20) = "Sec_Purchase_Rate" : StrColCap(21) = "SUOM_Description" : StrColCap(22) = "Snd_UOM"

        ' Only indexes 1, 4, 6 and 18 get non-zero widths (300, 80, 80 and 100). These are
        ' description, category, UOM and ItemCode. Every other column still comes back in HelpDT
        ' and is copied into the result.
        StrColWidth(0) = 0 : StrColWidth(1) = 300 : StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 80
        StrColWidth(5) = 0 : StrColWidth(6) = 80 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0
        StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0
        StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 100 : StrColWidth(19) = 0
        StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0

        ' The comma joins add one row per quotation detail line, so a product quoted on three
        ' lines yields three raw rows. DISTINCT collapses them when every selected column is
        ' equal. isnull turns a missing brand into an empty string, so the Trim on Brand below
        ' receives text.
        HelpQry = " select distinct V.Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,V.UOM_Id, " & _
            " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,isnull(B.Brand,'') as Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
            " Sales_Qty,Qty_On_Hand,V.Active,ItemCode,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM " & _
            " from ELMEVEX_View_Product_Details as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id,ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD Where 1=1 and " & _
            " QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "
        ' The query ends inside the WHERE clause, so a non-empty StrCond has to begin with a
        ' connective such as " and ". An empty StrCond lists every quoted product.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description "

        Dim ItemdetailsStruct As New ELMEVEX_ProductDetailsType
        Dim frmobj_Help As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. In either case the code
        ' goes on to read HelpDT.
        If frmobj_Help.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then frmobj_Help.ShowDialog()
        ' ShowDialog does not dispose the form when it closes, so it is disposed here, once the
        ' dialog has returned.
        frmobj_Help.Dispose()
        Try
            ' With no rows, nothing is copied and Ret keeps its default value. Callers should test
            ' Ret before using any other field.
            If HelpDT.Rows.Count <> 0 Then
                ItemdetailsStruct.Ret = True
                ' Only row 0 is read. Val parses the leading numeric part of the value's text, and
                ' Trim needs a value that converts to String.
                ItemdetailsStruct.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id")) : ItemdetailsStruct.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description")) : ItemdetailsStruct.Product_Details_Code = Val(HelpDT.Rows(0)("Product_Details_Code"))
                ItemdetailsStruct.Category_Id = Val(HelpDT.Rows(0)("Category_Id")) : ItemdetailsStruct.Category_Description = Trim(HelpDT.Rows(0)("Category_Description")) : ItemdetailsStruct.UOM_Id = Val(HelpDT.Rows(0)("UOM_Id"))
                ItemdetailsStruct.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description")) : ItemdetailsStruct.Tax_Id = Val(HelpDT.Rows(0)("Tax_Id")) : ItemdetailsStruct.Tax_Description = Val(HelpDT.Rows(0)("Tax_Description"))
                ItemdetailsStruct.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage")) : ItemdetailsStruct.Brand = Trim(HelpDT.Rows(0)("Brand"))
                ' Both rates are stored as text with two decimals. For example, 12.5 becomes
                ' "12.50" and 0 becomes "0.00".
                ItemdetailsStruct.Purchase_Rate = Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00") : ItemdetailsStruct.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0)("Sales_Rate"))), "#0.00")
                ItemdetailsStruct.Openning_Balance = Val(HelpDT.Rows(0)("Openning_Balance")) : ItemdetailsStruct.Purchase_Qty = Val(HelpDT.Rows(0)("Purchase_Qty"))
                ItemdetailsStruct.Sales_Qty = Val(HelpDT.Rows(0)("Sales_Qty")) : ItemdetailsStruct.Qty_On_Hand = Val(HelpDT.Rows(0)("Qty_On_Hand"))
                ItemdetailsStruct.Active = Trim(HelpDT.Rows(0)("Active")) : ItemdetailsStruct.ItemCode = Trim(HelpDT.Rows(0)("ItemCode")) : ItemdetailsStruct.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo"))
                ItemdetailsStruct.Sec_Purchase_Rate = Trim(HelpDT.Rows(0)("Sec_Purchase_Rate")) : ItemdetailsStruct.Snd_UOM = Val(HelpDT.Rows(0)("Snd_UOM")) : ItemdetailsStruct.SUOM_Description = Trim(HelpDT.Rows(0)("SUOM_Description"))
            End If
        Catch ex As Exception
            ' Ret was already set to True before copying began, so a conversion failure partway
            ' through resets it here. Fields copied before the failure keep their values. The full
            ' exception text is shown to the user.
            ItemdetailsStruct.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return ItemdetailsStruct

    End Function
    ''' <summary>
    ''' Same flow as ELMEVEX_GetProductFromQuotation_ItemCode, but it reads the stock view without
    ''' DISTINCT or the brand join.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_StockFromQuotation_ItemCode(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType

        ReDim StrColName(23) : ReDim StrColCap(23) : ReDim StrColWidth(23)
        StrColName(0) = "Product_Details_Id" : StrColName(1) = "Product_Details_Description" : StrColName(2) = "Product_Details_Code" : StrColName(3) = "Category_Id"
        StrColName(4) = "Category_Description" : StrColName(5) = "UOM_Id" : StrColName(6) = "UOM_Description" : StrColName(7) = "Tax_Id" : StrColName(8) = "Tax_Description"
        StrColName(9) = "Tax_Percentage" : StrColName(10) = "Brand" : StrColName(11) = "Purchase_Rate" : StrColName(12) = "Sales_Rate" : StrColName(13) = "Openning_Balance"
        StrColName(14) = "Purchase_Qty" : StrColName(15) = "Sales_Qty" : StrColName(16) = "Qty_On_Hand" : StrColName(17) = "Active" : StrColName(18) = "ItemCode"
        StrColName(19) = "CheckBoxSerialNo" : StrColName(20) = "Sec_Purchase_Rate" : StrColName(21) = "SUOM_Description" : StrColName(22) = "Snd_UOM"

        StrColCap(0) = "Product Id" : StrColCap(1) = "Product Description" : StrColCap(2) = "Product Code" : StrColCap(3) = "Category Id"
        StrColCap(4) = "Category" : StrColCap(5) = "UOM Id" : StrColCap(6) = "UOM " : StrColCap(7) = "Tax Id" : StrColCap(8) = "Tax "
        StrColCap(9) = "Tax Percentage" : StrColCap(10) = "Brand" : StrColCap(11) = "Purchase Rate" : StrColCap(12) = "Sales Rate" : StrColCap(13) = "Openning Balance"
        StrColCap(14) = "Purchase Qty" : StrColCap(15) = "Sales Qty" : StrColCap(16) = "Stock Qty" : StrColCap(17) = "Active" : StrColCap(18) = "ItemCode"
        StrColCap(19) = "CheckBoxSerialNo" : StrColCap(20) = "Sec_Purchase_Rate" : StrColCap(21) = "SUOM_Description" : StrColCap(22) = "Snd_UOM"

        StrColWidth(0) = 0 : StrColWidth(1) = 300 : StrColWidth(2) = 0 : StrColWidth(3) = 0 : StrColWidth(4) = 80
        StrColWidth(5) = 0 : StrColWidth(6) = 80 : StrColWidth(7) = 0 : StrColWidth(8) = 0 : StrColWidth(9) = 0
        StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0
        StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 0 : StrColWidth(18) = 100 : StrColWidth(19) = 0
        StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0

        ' Without DISTINCT, a product on three quotation detail lines appears three times in the
        ' list. Brand is read directly from the view with no isnull, and Qty_On_Hand is the
        ' constant 0.
        HelpQry = " select V.Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,V.UOM_Id, " & _
            " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
            " Sales_Qty,0 as Qty_On_Hand,Active,ItemCode,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM " & _
            " from ELMEVEX_View_Product_Details_Stock as V,ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD Where 1=1 and " & _
            " QH.Quotation_Id=QD.Quotation_Id and V.Product_Details_Id=QD.Product_Details_Id "
        ' The same rule holds as in the first function: a non-empty StrCond must start with a
        ' connective, because it is placed before the ORDER BY.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description "

        Dim ItemdetailsStruct As New ELMEVEX_ProductDetailsType
        Dim frmobj_Help As New frmHelp
        ' Unlike the first function, this one passes 18 as the first argument. The other arguments
        ' are the same.
        If frmobj_Help.PopulateControls(18, "Product Details Help", 1, Trim(StrDefText), True) = True Then frmobj_Help.ShowDialog()
        frmobj_Help.Dispose()
        Try
            ' Copies the same fields with the same conversions as the first function.
            If HelpDT.Rows.Count <> 0 Then
                ItemdetailsStruct.Ret = True
                ItemdetailsStruct.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id")) : ItemdetailsStruct.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description")) : ItemdetailsStruct.Product_Details_Code = Val(HelpDT.Rows(0)("Product_Details_Code"))
                ItemdetailsStruct.Category_Id = Val(HelpDT.Rows(0)("Category_Id")) : ItemdetailsStruct.Category_Description = Trim(HelpDT.Rows(0)("Category_Description")) : ItemdetailsStruct.UOM_Id = Val(HelpDT.Rows(0)("UOM_Id"))
                ItemdetailsStruct.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description")) : ItemdetailsStruct.Tax_Id = Val(HelpDT.Rows(0)("Tax_Id")) : ItemdetailsStruct.Tax_Description = Val(HelpDT.Rows(0)("Tax_Description"))
                ItemdetailsStruct.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage")) : ItemdetailsStruct.Brand = Trim(HelpDT.Rows(0)("Brand"))
                ItemdetailsStruct.Purchase_Rate = Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00") : ItemdetailsStruct.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0)("Sales_Rate"))), "#0.00")
                ItemdetailsStruct.Openning_Balance = Val(HelpDT.Rows(0)("Openning_Balance")) : ItemdetailsStruct.Purchase_Qty = Val(HelpDT.Rows(0)("Purchase_Qty"))
                ' The query selects 0 as Qty_On_Hand, so this field is always 0 here, whatever the
                ' stock view holds.
                ItemdetailsStruct.Sales_Qty = Val(HelpDT.Rows(0)("Sales_Qty")) : ItemdetailsStruct.Qty_On_Hand = Val(HelpDT.Rows(0)("Qty_On_Hand"))
                ItemdetailsStruct.Active = Trim(HelpDT.Rows(0)("Active")) : ItemdetailsStruct.ItemCode = Trim(HelpDT.Rows(0)("ItemCode")) : ItemdetailsStruct.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo"))
                ItemdetailsStruct.Sec_Purchase_Rate = Trim(HelpDT.Rows(0)("Sec_Purchase_Rate")) : ItemdetailsStruct.Snd_UOM = Val(HelpDT.Rows(0)("Snd_UOM")) : ItemdetailsStruct.SUOM_Description = Trim(HelpDT.Rows(0)("SUOM_Description"))
            End If
        Catch ex As Exception
            ' As in the first function, this marks the result as failed after a partial copy.
            ' Fields assigned before the exception stay filled in.
            ItemdetailsStruct.Ret = False
            MsgBox(ex.ToString)
        End Try

        Return ItemdetailsStruct

    End Function
End Class
End Namespace
