' Opens a product lookup dialog and returns the picked product as an ELMEVEX_ProductDetailsType.
' Each function first fills the shared column arrays StrColName, StrColCap and StrColWidth and the
' query text HelpQry, then creates frmHelp and calls PopulateControls, showing the dialog only
' when that call returns True. After the form is disposed, it copies the columns of HelpDT's first
' row into the result. The arrays and HelpQry must therefore be set before the form is built, and
' the pick is taken from HelpDT afterwards. The two functions differ in the view they read, their
' column order and the secondary unit fields.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' StrDefText is trimmed and passed to the dialog as its starting text. StrCond is pasted
    ''' unchanged into the SQL after the Where clause.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_General(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' The three arrays run in parallel. Slot i of each must describe the same column, and
        ' StrColName must follow the order of the select list below, so a column added to the
        ' query needs a matching entry in all three.
        ReDim StrColName(24), StrColCap(24), StrColWidth(24)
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
        StrColName(10) = "Brand_Id"
        StrColName(11) = "Purchase_Rate"
        StrColName(12) = "Sales_Rate"
        StrColName(13) = "Openning_Balance"
        StrColName(14) = "Purchase_Qty"
        StrColName(15) = "Sales_Qty"
        StrColName(16) = "Qty_On_Hand"
        StrColName(17) = "Active"
        StrColName(18) = "ItemCode"
        StrColName(19) = "Brand"
        StrColName(20) = "CheckBoxSerialNo"
        StrColName(21) = "WarrantyYears"
        StrColName(22) = "WarrantyMonths"
        StrColName(23) = "CheckGNL"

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
        StrColCap(10) = "Brand_Id"
        StrColCap(11) = "Purchase Rate"
        StrColCap(12) = "Sales Rate"
        StrColCap(13) = "Openning Balance"
        StrColCap(14) = "Purchase Qty"
        StrColCap(15) = "Sales Qty"
        StrColCap(16) = "Stock Qty"
        StrColCap(17) = "Active"
        StrColCap(18) = "ItemCode"
        StrColCap(19) = "Brand"
        StrColCap(20) = "CheckBoxSerialNo"
        StrColCap(21) = "WarrantyYears"
        StrColCap(22) = "WarrantyMonths"
        StrColCap(23) = "CheckGNL"

        ' Only description (250), category (80), UOM (80), stock qty, item code and brand (100
        ' each) get a nonzero width. Every other column is still selected and copied into the
        ' result below.
        StrColWidth(0) = 0
        StrColWidth(1) = 250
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
        StrColWidth(16) = 100
        StrColWidth(17) = 0
        StrColWidth(18) = 100
        StrColWidth(19) = 100
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        ' The constant condition 1=1 lets StrCond begin with And. For example, " And
        ' Category_Id=3" yields "... Where 1=1 And Category_Id=3 Order by
        ' Product_Details_Description".
        HelpQry = " select Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id, " & _
                " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,V.Brand_Id,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
                " Sales_Qty,Qty_On_Hand,V.Active,ItemCode,isnull(B.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths,CheckGNL from" & _
                " ELMEVEX_View_Product_Details_General as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id " & _
                " Where 1=1  "
        ' With the default empty StrCond, the query has no real filter and lists every row of the
        ' view.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim Result As ELMEVEX_ProductDetailsType
        Dim HelpForm As New frmHelp
        ' When PopulateControls does not return True, the dialog is skipped, but the code below
        ' still reads HelpDT.
        If HelpForm.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then HelpForm.ShowDialog()
        HelpForm.Dispose()
        Try
            ' With zero rows, nothing is assigned. Result was never created with New, so every
            ' field, including Ret, keeps its type's default, and the caller sees Ret False.
            If HelpDT.Rows.Count <> 0 Then
                Result.Ret = True
                Result.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id"))
                ' This Trim has no & "" guard, so a null description fails the conversion and
                ' drops into the Catch with Ret False.
                Result.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                ' Val reads only the leading number of the code. "0045" becomes 45, and a code
                ' that starts with a letter becomes 0.
                Result.Product_Details_Code = Val((HelpDT.Rows(0)("Product_Details_Code")))
                Result.Category_Id = Val((HelpDT.Rows(0)("Category_Id")))
                ' Appending "" turns a database null into an empty string before Trim, so a
                ' missing category gives "" rather than an exception.
                Result.Category_Description = Trim(HelpDT.Rows(0)("Category_Description") & "")
                Result.UOM_Id = Val((HelpDT.Rows(0)("UOM_Id")))
                Result.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description") & "")
                Result.Tax_Id = Val((HelpDT.Rows(0)("Tax_Id")))
                Result.Tax_Description = Trim(HelpDT.Rows(0)("Tax_Description") & "")
                Result.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage"))
                Result.Brand_Id = Val((HelpDT.Rows(0)("Brand_Id")))

                ' Val then Format fixes two decimals. A stored 12.5 becomes "12.50", and a
                ' non-numeric or empty value becomes "0.00".
                Result.Purchase_Rate = Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00")
                Result.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0)("Sales_Rate"))), "#0.00")
                Result.Openning_Balance = Val((HelpDT.Rows(0)("Openning_Balance")))
                Result.Purchase_Qty = Val((HelpDT.Rows(0)("Purchase_Qty")))
                Result.Sales_Qty = Val((HelpDT.Rows(0)("Sales_Qty")))
                Result.Qty_On_Hand = Val((HelpDT.Rows(0)("Qty_On_Hand")))
                Result.Active = Trim(HelpDT.Rows(0)("Active") & "")

                Result.ItemCode = Trim(HelpDT.Rows(0)("ItemCode") & "")
                ' No & "" guard is needed here, because the query wraps Brand in isnull and
                ' supplies '' when no brand row joins.
                Result.Brand = Trim(HelpDT.Rows(0)("Brand"))
                Result.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo") & "")
                Result.WarrantyYears = Val(HelpDT.Rows(0)("WarrantyYears"))
                Result.WarrantyMonths = Val(HelpDT.Rows(0)("WarrantyMonths"))
                ' The column CheckGNL is stored in the field CheckG.
                Result.CheckG = Trim(HelpDT.Rows(0)("CheckGNL") & "")
            End If
        Catch ex As Exception
            ' Fields assigned before the failing line keep their values, and Ret is reset to
            ' False, so the caller does not take the partly filled result for a pick.
            MsgBox(ex.ToString)
            Result.Ret = False
        End Try

        Return Result
    End Function

    ''' <summary>
    ''' This is the same lookup as above, but over ELMEVEX_View_Product_Details. ItemCode is the
    ''' second column, and the secondary unit fields are added. CheckGNL is not selected, so CheckG
    ''' is never assigned and stays at its default.
    ''' </summary>
    Public Function ELMEVEX_ItemCode_ProductHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' Upper bound 27 gives room for the 27 columns, indexes 0 to 26, that the select list
        ' returns.
        ReDim StrColName(27), StrColCap(27), StrColWidth(27)
        StrColName(0) = "Product_Details_Id"
        ' With ItemCode at index 1, every later column sits one slot later than in the general
        ' lookup. Captions and widths must shift with it.
        StrColName(1) = "ItemCode"
        StrColName(2) = "Product_Details_Description"
        StrColName(3) = "Product_Details_Code"
        StrColName(4) = "Category_Id"
        StrColName(5) = "Category_Description"
        StrColName(6) = "UOM_Id"
        StrColName(7) = "UOM_Description"
        StrColName(8) = "Tax_Id"
        StrColName(9) = "Tax_Description"
        StrColName(10) = "Tax_Percentage"
        StrColName(11) = "Brand_Id"
        StrColName(12) = "Purchase_Rate"
        StrColName(13) = "Sales_Rate"
        StrColName(14) = "Openning_Balance"
        StrColName(15) = "Purchase_Qty"
        StrColName(16) = "Sales_Qty"
        StrColName(17) = "Qty_On_Hand"
        StrColName(18) = "Active"
        StrColName(19) = "Brand"
        StrColName(20) = "CheckBoxSerialNo"
        StrColName(21) = "WarrantyYears"
        StrColName(22) = "WarrantyMonths"
        StrColName(23) = "Snd_UOM"
        StrColName(24) = "ConQty"
        StrColName(25) = "SUOM_Description"
        StrColName(26) = "Sec_Purchase_Rate"

        StrColCap(0) = "Product Id"
        StrColCap(1) = "ItemCode"
        StrColCap(2) = "Product Description"
        StrColCap(3) = "Product Code"
        StrColCap(4) = "Category Id"
        StrColCap(5) = "Category"
        StrColCap(6) = "UOM Id"
        StrColCap(7) = "UOM "
        StrColCap(8) = "Tax Id"
        StrColCap(9) = "Tax "
        StrColCap(10) = "Tax Percentage"
        StrColCap(11) = "Brand_Id"
        StrColCap(12) = "Purchase Rate"
        StrColCap(13) = "Sales Rate"
        StrColCap(14) = "Openning Balance"
        StrColCap(15) = "Purchase Qty"
        StrColCap(16) = "Sales Qty"
        StrColCap(17) = "Stock Qty"
        StrColCap(18) = "Active"
        StrColCap(19) = "Brand"
        StrColCap(20) = "CheckBoxSerialNo"
        StrColCap(21) = "WarrantyYears"
        StrColCap(22) = "WarrantyMonths"
        StrColCap(23) = "Snd_UOM"
        StrColCap(24) = "ConQty"
        StrColCap(25) = "SUOM_Description"
        StrColCap(26) = "Sec_Purchase_Rate"

        ' Unlike the general lookup, Stock Qty has width 0 here. The visible columns are item
        ' code, description, category, UOM and brand.
        StrColWidth(0) = 0
        StrColWidth(1) = 100
        StrColWidth(2) = 250
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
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
        StrColWidth(19) = 100
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        ' Distinct drops rows that repeat across every selected column. It does not group by
        ' product id.
        HelpQry = " select Distinct Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id, " & _
                " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,V.Brand_Id,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
                " Sales_Qty,Qty_On_Hand,V.Active,isnull(B.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths,Snd_UOM,ConQty,SUOM_Description,V.Sec_Purchase_Rate from" & _
                " ELMEVEX_View_Product_Details as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id " & _
                " Where 1=1  "
        ' StrCond follows the same rule as above: raw SQL that should start with And.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim Result As ELMEVEX_ProductDetailsType
        Dim HelpForm As New frmHelp
        ' The dialog call is the same as in the general lookup, with the same title and arguments,
        ' so both lookups look alike to the user.
        If HelpForm.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then HelpForm.ShowDialog()
        HelpForm.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Result.Ret = True
                Result.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id"))
                Result.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                Result.Product_Details_Code = Val((HelpDT.Rows(0)("Product_Details_Code")))
                Result.Category_Id = Val((HelpDT.Rows(0)("Category_Id")))
                Result.Category_Description = Trim(HelpDT.Rows(0)("Category_Description") & "")
                Result.UOM_Id = Val((HelpDT.Rows(0)("UOM_Id")))
                Result.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description") & "")
                Result.Tax_Id = Val((HelpDT.Rows(0)("Tax_Id")))
                Result.Tax_Description = Trim(HelpDT.Rows(0)("Tax_Description") & "")
                Result.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage"))
                Result.Brand_Id = Val((HelpDT.Rows(0)("Brand_Id")))
                Result.Purchase_Rate = Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00")
                Result.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0)("Sales_Rate"))), "#0.00")
                Result.Openning_Balance = Val((HelpDT.Rows(0)("Openning_Balance")))
                Result.Purchase_Qty = Val((HelpDT.Rows(0)("Purchase_Qty")))
                Result.Sales_Qty = Val((HelpDT.Rows(0)("Sales_Qty")))
                Result.Qty_On_Hand = Val((HelpDT.Rows(0)("Qty_On_Hand")))
                Result.Active = Trim(HelpDT.Rows(0)("Active") & "")
                Result.ItemCode = Trim(HelpDT.Rows(0)("ItemCode") & "")
                Result.Brand = Trim(HelpDT.Rows(0)("Brand"))
                Result.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo") & "")
                Result.WarrantyYears = Val(HelpDT.Rows(0)("WarrantyYears"))
                Result.WarrantyMonths = Val(HelpDT.Rows(0)("WarrantyMonths"))
                ' The secondary unit id and ConQty go through Val, so null-free non-numeric text
                ' becomes 0. SUOM_Description keeps the & "" guard against null.
                Result.Snd_UOM = Val((HelpDT.Rows(0)("Snd_UOM")))
                Result.ConQty = Val(HelpDT.Rows(0)("ConQty"))
                Result.SUOM_Description = Trim(HelpDT.Rows(0)("SUOM_Description") & "")
                ' Sec_Purchase_Rate is only trimmed, not formatted like Purchase_Rate. It has no &
                ' "" guard, so a null value ends in the Catch.
                Result.Sec_Purchase_Rate = Trim(HelpDT.Rows(0)("Sec_Purchase_Rate"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Result.Ret = False
        End Try

        ' After an exception, the fields set before the failing line are still in Result, with Ret
        ' False.
        Return Result
    End Function
End Class
End Namespace
