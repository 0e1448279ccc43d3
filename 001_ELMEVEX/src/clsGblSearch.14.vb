' Two product lookups share one flow: each fills the shared StrColName, StrColCap and StrColWidth
' arrays and the HelpQry string, opens a frmHelp picker, and then copies row 0 of the shared
' HelpDT table into an ELMEVEX_ProductDetailsType. PopulateControls is passed only a title and the
' default text, so the column layout and the query reach it through these shared fields, and they
' must be set before it is called. Each caller supplies a raw SQL fragment and an optional filter
' that replaces the default CheckGNL='N' filter. The two functions differ in column order, in
' which columns get a nonzero width, and in which result fields they fill.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch


#Region "ELMEVEX_FillProduct Help"
    ''' <summary>
    ''' StrDefText is trimmed and passed to the picker as its default text. StrCond and ProductType
    ''' are pasted into the SQL unchanged, so each must be empty or start with its own connector,
    ''' such as " and ...". The result's Ret is True only when HelpDT has at least one row after the
    ''' dialog closes and every field copy succeeds.
    ''' </summary>
    Function ELMEVEX_ProductDetailsHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsType
        'ProductDetailsType
        ReDim StrColName(35)
        ' ReDim(35) gives indices 0 through 35, and entries 0 to 34 are filled below. Each index
        ' ties a column name to its caption and width, so all three arrays must stay in step with
        ' the select list in HelpQry.
        ReDim StrColCap(35)
        ReDim StrColWidth(35)
        ' The order of these names matches the order of the columns in the select list below:
        ' Product_Details_Id first, PHSNCode fifth, Servicetype last.
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "Product_Details_Description"
        StrColName(2) = "Product_Details_Code"
        StrColName(3) = "Category_Id"
        StrColName(4) = "PHSNCode"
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
        StrColName(19) = "ItemCode"
        StrColName(20) = "Brand"
        StrColName(21) = "CheckBoxSerialNo"
        StrColName(22) = "WarrantyYears"
        StrColName(23) = "WarrantyMonths"
        StrColName(24) = "CheckGNL"
        StrColName(25) = "ConQty"
        StrColName(26) = "Snd_UOM"
        StrColName(27) = "SUOM_Description"
        StrColName(28) = "Sec_Purchase_Rate"
        StrColName(29) = "ProcessRate"
        StrColName(30) = "CGSTPer"
        StrColName(31) = "SGSTPer"
        StrColName(32) = "MRP_Rate"
        StrColName(33) = "Imagepath"
        StrColName(34) = "Servicetype"


        StrColCap(0) = "Product Id"
        StrColCap(1) = "Product Description"
        StrColCap(2) = "Product Code"
        StrColCap(3) = "Category Id"
        StrColName(4) = "PHSNCode"
        StrColCap(5) = "Category_Description"
        StrColCap(6) = "UOM_Id"
        StrColCap(7) = "UOM_Description"
        StrColCap(8) = "Tax_Id"
        StrColCap(9) = "Tax_Description"
        StrColCap(10) = "Tax Percentage"
        StrColCap(11) = "Brand_Id"
        StrColCap(12) = "Purchase_Rate"
        StrColCap(13) = "Sales_Rate"
        StrColCap(14) = "Openning_Balance"
        StrColCap(15) = "Purchase_Qty"
        StrColCap(16) = "Sales_Qty"
        StrColCap(17) = "Qty_On_Hand"
        StrColCap(18) = "Active"
        StrColCap(19) = "ItemCode"
        StrColCap(20) = "Brand"
        StrColCap(21) = "CheckBoxSerialNo"
        StrColCap(22) = "WarrantyYears"
        StrColCap(23) = "WarrantyMonths"
        StrColCap(24) = "CheckGNL"
        StrColCap(25) = "ConQty"
        StrColCap(26) = "Snd_UOM"
        StrColCap(27) = "SUOM_Description"
        StrColCap(28) = "Sec_Purchase_Rate"
        StrColCap(29) = "ProcessRate"
        StrColCap(30) = "CGSTPer"
        StrColCap(31) = "SGSTPer"
        StrColCap(32) = "MRP_Rate"
        StrColCap(33) = "Imagepath"
        StrColCap(34) = "Servicetype"

        ' Only columns 1, 5, 7, 10, 20 and 21 get a nonzero width: description 250, then category,
        ' UOM and tax percentage at 80, and brand and serial-number flag at 100. Every other
        ' column is still selected and can be read from HelpDT.
        StrColWidth(0) = 0
        StrColWidth(1) = 250
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 80
        StrColWidth(6) = 0
        StrColWidth(7) = 80
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 80
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 100
        StrColWidth(21) = 100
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

        ' The left outer join keeps products that have no brand row, and isnull turns their
        ' missing brand into an empty string. That is why the Brand copy below can use CStr
        ' without appending "". The trailing Where 1=1 lets StrCond and ProductType always be
        ' appended as " and ..." fragments.
        HelpQry = " select Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,PHSNCode,Category_Description,UOM_Id," & _
                  "  UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,V.Brand_Id,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty," & _
                  "  Sales_Qty,Qty_On_Hand,V.Active,ItemCode,isnull(B.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths,CheckGNL," & _
                  "ConQty,Snd_UOM,SUOM_Description,Sec_Purchase_Rate,ProcessRate,V.CGSTPer,V.SGSTPer,V.MRP_Rate,ImagePath,Servicetype" & _
                  " from ELMEVEX_View_Product_Details_Master as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id " & _
                  " Where 1=1  "
        HelpQry = HelpQry & StrCond
        ' A non-empty ProductType replaces the default filter entirely. For example, " and
        ' Category_Id=3" yields "Where 1=1 <StrCond> and Category_Id=3", with no CheckGNL test. An
        ' empty ProductType adds " and CheckGNL='N'" instead.
        If ProductType <> "" Then
            HelpQry = HelpQry & ProductType
        Else
            HelpQry = HelpQry & " and CheckGNL='N'"
        End If

        ' The ordering is appended last because StrCond and the filter must come before Order by
        ' for the SQL to parse.
        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim ProductListHelping As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. The form is disposed either
        ' way, and the code then reads HelpDT whether or not a dialog appeared.
        If ProductListHelping.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then
            ProductListHelping.ShowDialog()
        End If
        ProductListHelping.Dispose()


        ' The With block sets fields on the function's own return value. If HelpDT has no rows,
        ' nothing is assigned and Ret is never set here.
        With ELMEVEX_ProductDetailsHelp
            Try
                ' Only the first row is read, so any further rows in HelpDT are ignored.
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    .Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                    .Product_Details_Description = Trim(CStr(HelpDT.Rows(0).Item("Product_Details_Description")))
                    .Product_Details_Code = Val(HelpDT.Rows(0).Item("Product_Details_Code"))
                    .Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                    ' Appending "" turns a database null into an empty string before CStr. Copies
                    ' without it, such as Product_Details_Description, throw on a null. The Catch
                    ' then ends the copy with Ret False, and fields already assigned keep their
                    ' values.
                    .PHsnCode = Trim(CStr(HelpDT.Rows(0).Item("PHSNCode") & ""))
                    .Category_Description = Trim(CStr(HelpDT.Rows(0).Item("Category_Description") & ""))
                    .UOM_Id = Val(HelpDT.Rows(0).Item("UOM_Id"))
                    .UOM_Description = Trim(CStr(HelpDT.Rows(0).Item("UOM_Description") & ""))
                    .Tax_Id = Val(HelpDT.Rows(0).Item("Tax_Id"))
                    .Tax_Description = Trim(CStr(HelpDT.Rows(0).Item("Tax_Description") & ""))
                    .Tax_Percentage = Val(HelpDT.Rows(0).Item("Tax_Percentage"))
                    .Brand_Id = Val(HelpDT.Rows(0).Item("Brand_Id"))
                    ' Val reads the leading number and Format pads it to two decimals. For
                    ' example, 12.5 becomes "12.50" and 0 becomes "0.00".
                    .Purchase_Rate = Format(Val(HelpDT.Rows(0).Item("Purchase_Rate")), "#0.00")
                    .Sales_Rate = Format(Val(Trim(HelpDT.Rows(0).Item("Sales_Rate"))), "#0.00")
                    .Openning_Balance = Val(HelpDT.Rows(0).Item("Openning_Balance"))
                    .Purchase_Qty = Val(HelpDT.Rows(0).Item("Purchase_Qty"))
                    .Sales_Qty = Val(HelpDT.Rows(0).Item("Sales_Qty"))
                    .Qty_On_Hand = Val(HelpDT.Rows(0).Item("Qty_On_Hand"))
                    .Active = Trim(CStr(HelpDT.Rows(0).Item("Active") & ""))
                    .ItemCode = Trim(CStr(HelpDT.Rows(0).Item("ItemCode") & ""))
                    .Brand = Trim(CStr(HelpDT.Rows(0).Item("Brand")))
                    .CheckBoxSerialNo = Trim(CStr(HelpDT.Rows(0).Item("CheckBoxSerialNo") & ""))
                    .WarrantyYears = Val(HelpDT.Rows(0).Item("WarrantyYears"))
                    .WarrantyMonths = Val(HelpDT.Rows(0).Item("WarrantyMonths"))
                    .CheckG = Trim(CStr(HelpDT.Rows(0).Item("CheckGNL") & ""))
                    .ConQty = Val(HelpDT.Rows(0).Item("ConQty"))
                    .Snd_UOM = Val(HelpDT.Rows(0).Item("Snd_UOM"))
                    .SUOM_Description = Trim(CStr(HelpDT.Rows(0).Item("SUOM_Description") & ""))
                    ' Sec_Purchase_Rate, ProcessRate, the two GST percentages and MRP are kept as
                    ' trimmed text rather than being passed through Val or Format, so their
                    ' decimals appear as stored.
                    .Sec_Purchase_Rate = Trim(CStr(HelpDT.Rows(0).Item("Sec_Purchase_Rate")))
                    .ProcessRate = Trim(CStr(HelpDT.Rows(0).Item("ProcessRate")))
                    .CGSTPer = Trim(CStr(HelpDT.Rows(0).Item("CGSTPer")))
                    .SGSTPer = Trim(CStr(HelpDT.Rows(0).Item("SGSTPer")))
                    .mrp = Trim(CStr(HelpDT.Rows(0).Item("MRP_Rate")))
                    .Imagepath = Trim(CStr(HelpDT.Rows(0).Item("Imagepath") & ""))
                    .Servicetype = Trim(CStr(HelpDT.Rows(0).Item("Servicetype") & ""))

                End If
            Catch ex As Exception
                ' The full exception text, including the stack trace, is shown to the user, and
                ' the lookup then reports failure through Ret.
                MsgBox(ex.ToString)
                .Ret = False
            End Try

        End With

    End Function
#End Region


#Region "ELMEVEX_ItemProductDetailsHelp"

    ''' <summary>
    ''' Uses the same picker title, parameters and default CheckGNL='N' filter as
    ''' ELMEVEX_ProductDetailsHelp. Here ItemCode is the second column and the purchase and sales
    ''' rates are visible. PHSNCode goes into HsnCode instead of PHsnCode. CGSTPer, SGSTPer, mrp,
    ''' Imagepath and Servicetype are never assigned, so callers get their default values.
    ''' </summary>
    Function ELMEVEX_ItemProductDetailsHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsType
        'ProductDetailsType
        ReDim StrColName(30)
        ' These arrays have 31 slots, indices 0 to 30, and entries 0 to 29 are filled.
        ' Redimensioning replaces whatever layout an earlier lookup left in the shared arrays.
        ReDim StrColCap(30)
        ReDim StrColWidth(30)
        ' The index order follows this function's select list, with ItemCode at 1 and PHSNCode
        ' moved to the end at 29. Reordering either the list or the select clause alone would pair
        ' captions with the wrong data.
        StrColName(0) = "Product_Details_Id"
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
        StrColName(23) = "CheckGNL"
        StrColName(24) = "ConQty"
        StrColName(25) = "Snd_UOM"
        StrColName(26) = "SUOM_Description"
        StrColName(27) = "Sec_Purchase_Rate"
        StrColName(28) = "ProcessRate"
        StrColName(29) = "PHSNCode"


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
        StrColCap(23) = "CheckGNL"
        StrColCap(24) = "ConQty"
        StrColCap(25) = "Snd_UOM"
        StrColCap(26) = "SUOM_Description"
        StrColCap(27) = "Sec_Purchase_Rate"
        StrColCap(28) = "ProcessRate"
        StrColCap(29) = "PHSNCode"

        ' Only ItemCode (150), description (250), purchase rate (150) and sales rate (150) get a
        ' nonzero width.
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 250
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 150
        StrColWidth(13) = 150
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0
        StrColWidth(28) = 0
        StrColWidth(29) = 0

        ' PHSNCode is qualified with V here and placed last, matching index 29 of the arrays
        ' above. As in the first query, isnull makes Brand an empty string for products without a
        ' brand row.
        HelpQry = " select Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id," & _
                  "  UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,V.Brand_Id,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty," & _
                  "  Sales_Qty,Qty_On_Hand,V.Active,isnull(B.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths,CheckGNL," & _
                  "ConQty,Snd_UOM,SUOM_Description,Sec_Purchase_Rate,ProcessRate,V.PHSNCode" & _
                  " from ELMEVEX_View_Product_Details_Master as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id " & _
                  " Where 1=1  "
        HelpQry = HelpQry & StrCond

        ' The same replacement rule applies: a non-empty ProductType drops the CheckGNL='N'
        ' default.
        If ProductType <> "" Then
            HelpQry = HelpQry & ProductType
        Else
            HelpQry = HelpQry & " and CheckGNL='N'"
        End If

        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim ProductListHelping As New frmHelp
        ' The shared HelpDT is read after Dispose, so the selection must outlive the form. If the
        ' dialog is never shown, HelpDT holds whatever it held before.
        If ProductListHelping.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then
            ProductListHelping.ShowDialog()
        End If
        ProductListHelping.Dispose()


        ' If HelpDT has no rows, nothing is assigned and Ret is never set here.
        With ELMEVEX_ItemProductDetailsHelp
            Try
                If HelpDT.Rows.Count <> 0 Then
                    .Ret = True
                    .Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                    .ItemCode = Trim(CStr(HelpDT.Rows(0).Item("ItemCode") & ""))
                    ' Product_Details_Description, Brand, Sec_Purchase_Rate and ProcessRate are
                    ' copied without appending "", so a null in any of them ends the copy through
                    ' the Catch.
                    .Product_Details_Description = Trim(CStr(HelpDT.Rows(0).Item("Product_Details_Description")))
                    .Product_Details_Code = Val(HelpDT.Rows(0).Item("Product_Details_Code"))
                    .Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                    .Category_Description = Trim(CStr(HelpDT.Rows(0).Item("Category_Description") & ""))
                    .UOM_Id = Val(HelpDT.Rows(0).Item("UOM_Id"))
                    .UOM_Description = Trim(CStr(HelpDT.Rows(0).Item("UOM_Description") & ""))
                    .Tax_Id = Val(HelpDT.Rows(0).Item("Tax_Id"))
                    .Tax_Description = Trim(CStr(HelpDT.Rows(0).Item("Tax_Description") & ""))
                    .Tax_Percentage = Val(HelpDT.Rows(0).Item("Tax_Percentage"))
                    .Brand_Id = Val(HelpDT.Rows(0).Item("Brand_Id"))
                    ' The rates are normalised to two decimals as in the first lookup. For
                    ' example, a stored 99 becomes "99.00".
                    .Purchase_Rate = Format(Val(HelpDT.Rows(0).Item("Purchase_Rate")), "#0.00")
                    .Sales_Rate = Format(Val(Trim(HelpDT.Rows(0).Item("Sales_Rate"))), "#0.00")
                    .Openning_Balance = Val(HelpDT.Rows(0).Item("Openning_Balance"))
                    .Purchase_Qty = Val(HelpDT.Rows(0).Item("Purchase_Qty"))
                    .Sales_Qty = Val(HelpDT.Rows(0).Item("Sales_Qty"))
                    .Qty_On_Hand = Val(HelpDT.Rows(0).Item("Qty_On_Hand"))
                    .Active = Trim(CStr(HelpDT.Rows(0).Item("Active") & ""))
                    .Brand = Trim(CStr(HelpDT.Rows(0).Item("Brand")))
                    .CheckBoxSerialNo = Trim(CStr(HelpDT.Rows(0).Item("CheckBoxSerialNo") & ""))
                    .WarrantyYears = Val(HelpDT.Rows(0).Item("WarrantyYears"))
                    .WarrantyMonths = Val(HelpDT.Rows(0).Item("WarrantyMonths"))
                    .CheckG = Trim(CStr(HelpDT.Rows(0).Item("CheckGNL") & ""))
                    .ConQty = Val(HelpDT.Rows(0).Item("ConQty"))
                    .Snd_UOM = Val(HelpDT.Rows(0).Item("Snd_UOM"))
                    .SUOM_Description = Trim(CStr(HelpDT.Rows(0).Item("SUOM_Description") & ""))
                    .Sec_Purchase_Rate = Trim(CStr(HelpDT.Rows(0).Item("Sec_Purchase_Rate")))
                    .ProcessRate = Trim(CStr(HelpDT.Rows(0).Item("ProcessRate")))
                    ' The HSN value lands in HsnCode here but in PHsnCode in the first lookup, so
                    ' a caller switching between the two must read the matching field.
                    .HsnCode = Trim(CStr(HelpDT.Rows(0).Item("PHSNCode") & ""))


                End If
            Catch ex As Exception
                ' As above, the error is shown with its stack trace and Ret is set to False.
                ' Fields assigned before the failing column keep their values.
                MsgBox(ex.ToString)
                .Ret = False
            End Try

        End With

    End Function
#End Region


End Class
End Namespace
