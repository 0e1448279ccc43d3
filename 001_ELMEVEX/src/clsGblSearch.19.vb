' Opens product lookup dialogs over the ELMEVEX_View_Product_Details_Stock view and copies the
' rows found in HelpDT into typed result objects. Each method fills the shared column arrays
' StrColName, StrColCap and StrColWidth and the query text HelpQry. It then creates a help form
' and calls PopulateControls, shows the form modally only if that call returns True, and disposes
' it. After that, the multi-row method copies every HelpDT row into parallel arrays, while the
' single-row method copies only the first row. The arrays and HelpQry are always set before
' PopulateControls, and HelpDT is read only after the form is disposed.
Imports TBSDB
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Multi-row variant. StrDefText is trimmed and handed to the form, StrCond is raw SQL appended
    ''' after Where 1=1, and ProductType only changes the first PopulateControls argument. The
    ''' result's fields are parallel arrays with one slot per HelpDT row, and Ret is set True only
    ''' when every row was copied without error.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_StockMultihelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal ProductType As String = "") As ELMEVEX_ProductDetailsTypeMutli


        ' ReDim with upper bound 24 gives 25 slots, of which indices 0 through 23 are filled
        ' below. The three arrays share one index, so the name, caption and width at an index
        ' describe the same column.
        ReDim StrColName(24)
        ReDim StrColCap(24)
        ReDim StrColWidth(24)
        ' Each name matches a column alias in HelpQry, including Qty_On_Hand, which the query
        ' derives from the view's stock column.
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
        StrColName(23) = "ConQty"




        ' Captions line up with StrColName by index, so index 16 shows Qty_On_Hand under the
        ' caption Stock Qty.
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
        StrColCap(23) = "ConQty"




        ' Only six entries get a nonzero width: Product Id 20, description 300, category 50, UOM
        ' 30, stock quantity 100 and ItemCode 100. All other entries are 0.
        StrColWidth(0) = 20
        StrColWidth(1) = 300
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 50
        StrColWidth(5) = 0

        StrColWidth(6) = 30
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
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        StrColWidth(22) = 0
        StrColWidth(23) = 0


        ' Where 1=1 lets StrCond be appended unchanged, so it must start with a space and a
        ' connector. For example, " and Category_Id=3" yields "... Where 1=1  and Category_Id=3
        ' Order by ...". The isnull turns a null Tax_Id into 0, and distinct drops rows repeated
        ' across all selected columns.
        HelpQry = " select distinct Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id,  UOM_Description,isnull(Tax_Id,0) as Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty,  Sales_Qty,stock as Qty_On_Hand,Active,ItemCode,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM,ConQty  from ELMEVEX_View_Product_Details_Stock as V Where 1=1 "
        HelpQry = HelpQry & StrCond
        ' Sorted by description in descending order, unlike the single-row method, which sorts
        ' ascending.
        HelpQry = HelpQry & " Order by Product_Details_Description desc"
        Dim ELMEVEX_ProductDetails As New ELMEVEX_ProductDetailsTypeMutli
        Dim I As Integer
        Dim F1 As New frmHelpmulti
        ' The two branches differ only in the first PopulateControls argument. It is 1 when
        ' ProductType equals COLProduct and 18 for any other value, including the default empty
        ' string.
        If ProductType = "COLProduct" Then
            If F1.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText)) = True Then
                F1.ShowDialog()
            End If
        Else
            If F1.PopulateControls(18, "Product Details Help", 1, Trim(StrDefText)) = True Then
                F1.ShowDialog()
            End If
        End If
        ' The form is disposed whether or not it was shown, and HelpDT is read afterwards in
        ' either case.
        F1.Dispose()
        Try
            ' With zero rows the arrays stay unallocated and Ret is not set True, so Ret must be
            ' checked before any array is indexed.
            If HelpDT.Rows.Count <> 0 Then
                ' UpperI is the last valid index: for 3 rows it is 2, which gives arrays of 3
                ' slots.
                Dim UpperI As Integer = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_ProductDetails.Product_Details_Id(UpperI)
                ReDim ELMEVEX_ProductDetails.Product_Details_Description(UpperI)
                ReDim ELMEVEX_ProductDetails.Product_Details_Code(UpperI)
                ReDim ELMEVEX_ProductDetails.Category_Id(UpperI)
                ReDim ELMEVEX_ProductDetails.Category_Description(UpperI)
                ReDim ELMEVEX_ProductDetails.UOM_Id(UpperI)
                ReDim ELMEVEX_ProductDetails.UOM_Description(UpperI)
                ReDim ELMEVEX_ProductDetails.Tax_Id(UpperI)
                ReDim ELMEVEX_ProductDetails.Tax_Description(UpperI)

                ReDim ELMEVEX_ProductDetails.Tax_Percentage(UpperI)
                ReDim ELMEVEX_ProductDetails.Brand(UpperI)
                ReDim ELMEVEX_ProductDetails.Purchase_Rate(UpperI)
                ReDim ELMEVEX_ProductDetails.Sales_Rate(UpperI)
                ReDim ELMEVEX_ProductDetails.Openning_Balance(UpperI)
                ReDim ELMEVEX_ProductDetails.Purchase_Qty(UpperI)
                ReDim ELMEVEX_ProductDetails.Sales_Qty(UpperI)
                ReDim ELMEVEX_ProductDetails.Qty_On_Hand(UpperI)

                ReDim ELMEVEX_ProductDetails.Active(UpperI)
                ReDim ELMEVEX_ProductDetails.ItemCode(UpperI)
                ReDim ELMEVEX_ProductDetails.CheckBoxSerialNo(UpperI)
                ReDim ELMEVEX_ProductDetails.Sec_Purchase_Rate(UpperI)

                ReDim ELMEVEX_ProductDetails.Snd_UOM(UpperI)
                ReDim ELMEVEX_ProductDetails.SUOM_Description(UpperI)
                ReDim ELMEVEX_ProductDetails.ConQty(UpperI)

                For I = 0 To UpperI

                    ELMEVEX_ProductDetails.Product_Details_Id(I) = Val(HelpDT.Rows(I).Item("Product_Details_Id"))
                    ELMEVEX_ProductDetails.Product_Details_Description(I) = Trim(HelpDT.Rows(I).Item("Product_Details_Description"))
                    ' Val keeps only the leading numeric part of the text, so "12AB" gives 12 and
                    ' a value starting with a letter gives 0.
                    ELMEVEX_ProductDetails.Product_Details_Code(I) = Val(HelpDT.Rows(I).Item("Product_Details_Code"))
                    ELMEVEX_ProductDetails.Category_Id(I) = Val(HelpDT.Rows(I).Item("Category_Id"))

                    ELMEVEX_ProductDetails.Category_Description(I) = Trim(HelpDT.Rows(I).Item("Category_Description"))
                    ELMEVEX_ProductDetails.UOM_Id(I) = Val(HelpDT.Rows(I).Item("UOM_Id"))
                    ELMEVEX_ProductDetails.UOM_Description(I) = Trim(HelpDT.Rows(I).Item("UOM_Description"))
                    ELMEVEX_ProductDetails.Tax_Id(I) = Val(HelpDT.Rows(I).Item("Tax_Id"))
                    ' Only Tax_Description goes through ToString in this loop, and DBNull.ToString
                    ' returns an empty string. The other Trim calls convert the raw field value.
                    ELMEVEX_ProductDetails.Tax_Description(I) = Trim(HelpDT.Rows(I).Item("Tax_Description").ToString())
                    ELMEVEX_ProductDetails.Tax_Percentage(I) = Val(HelpDT.Rows(I).Item("Tax_Percentage"))

                    ELMEVEX_ProductDetails.Brand(I) = Trim(HelpDT.Rows(I).Item("Brand"))
                    ' The "#0.00" format gives two decimals and at least one integer digit, so
                    ' 12.5 becomes "12.50" and 7 becomes "7.00".
                    ELMEVEX_ProductDetails.Purchase_Rate(I) = Format(Val(HelpDT.Rows(I).Item("Purchase_Rate")), "#0.00")
                    ELMEVEX_ProductDetails.Sales_Rate(I) = Format(Val(Trim(HelpDT.Rows(I).Item("Sales_Rate"))), "#0.00")
                    ELMEVEX_ProductDetails.Openning_Balance(I) = Val(HelpDT.Rows(I).Item("Openning_Balance"))
                    ELMEVEX_ProductDetails.Purchase_Qty(I) = Val(HelpDT.Rows(I).Item("Purchase_Qty"))
                    ELMEVEX_ProductDetails.Sales_Qty(I) = Val(HelpDT.Rows(I).Item("Sales_Qty"))
                    ELMEVEX_ProductDetails.Qty_On_Hand(I) = Val(HelpDT.Rows(I).Item("Qty_On_Hand"))

                    ELMEVEX_ProductDetails.Active(I) = Trim(HelpDT.Rows(I).Item("Active"))
                    ELMEVEX_ProductDetails.ItemCode(I) = Trim(HelpDT.Rows(I).Item("ItemCode"))
                    ELMEVEX_ProductDetails.CheckBoxSerialNo(I) = Trim(HelpDT.Rows(I).Item("CheckBoxSerialNo"))
                    ELMEVEX_ProductDetails.Sec_Purchase_Rate(I) = Trim(HelpDT.Rows(I).Item("Sec_Purchase_Rate"))

                    ELMEVEX_ProductDetails.Snd_UOM(I) = Val(HelpDT.Rows(I).Item("Snd_UOM"))
                    ELMEVEX_ProductDetails.SUOM_Description(I) = Trim(HelpDT.Rows(I).Item("SUOM_Description"))
                    ELMEVEX_ProductDetails.ConQty(I) = Val(HelpDT.Rows(I).Item("ConQty"))

                Next I
                ' Set only after the loop completes. An exception on any row leaves Ret not set
                ' True while earlier array slots are already filled.
                ELMEVEX_ProductDetails.Ret = True
            End If
        Catch ex As Exception
            ' The exception text is shown, and the partly filled result is still returned below.
            MsgBox(ex.ToString)

        End Try
        Return ELMEVEX_ProductDetails
    End Function
    ''' <summary>
    ''' Single-row variant with the same inputs minus ProductType. It returns scalar fields taken
    ''' from the first HelpDT row only.
    ''' </summary>
    Public Function ELMEVEX_ProductDetailsHelp_Stock(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType

        ' Upper bound 23 gives 24 slots, of which 0 through 22 are filled. That is one column
        ' fewer than the multi-row method, because ConQty is not listed.
        ReDim StrColName(23)
        ReDim StrColCap(23)
        ReDim StrColWidth(23)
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


        ' Only description (300), category (80) and UOM (80) get a nonzero width. Product Id is 0
        ' here, while the multi-row method gives it 20.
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


        ' Unlike the multi-row query, Qty_On_Hand is the constant 0 rather than the view's stock
        ' column. Tax_Id is also not wrapped in isnull, and ConQty is not selected.
        HelpQry = " select distinct Product_Details_Id,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id,  UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,Brand,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty,  Sales_Qty,0 as Qty_On_Hand,Active,ItemCode,V.CheckBoxSerialNo,V.Sec_Purchase_Rate,SUOM_Description,Snd_UOM  from ELMEVEX_View_Product_Details_Stock as V Where 1=1 "
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description "
        Dim ELMEVEX_ProductDetails As New ELMEVEX_ProductDetailsType
        Dim F1 As New frmHelp
        ' The fifth argument True is passed only here, and frmHelp is a different form from the
        ' frmHelpmulti used by the multi-row method.
        If F1.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) = True Then
            F1.ShowDialog()
        End If
        F1.Dispose()
        Try
            ' Ret is set True before any field is copied, and the Catch resets it to False if a
            ' copy throws.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX_ProductDetails.Ret = True
                ' Only row 0 is copied, even when HelpDT holds more rows.
                ELMEVEX_ProductDetails.Product_Details_Id = Val(HelpDT.Rows(0).Item("Product_Details_Id"))
                ELMEVEX_ProductDetails.Product_Details_Description = Trim(HelpDT.Rows(0).Item("Product_Details_Description"))
                ELMEVEX_ProductDetails.Product_Details_Code = Val(HelpDT.Rows(0).Item("Product_Details_Code"))
                ELMEVEX_ProductDetails.Category_Id = Val(HelpDT.Rows(0).Item("Category_Id"))
                ' Fields read through ToString turn DBNull into an empty string before Trim.
                ' Product_Details_Description, Sales_Rate and Sec_Purchase_Rate are trimmed from
                ' the raw value.
                ELMEVEX_ProductDetails.Category_Description = Trim(HelpDT.Rows(0).Item("Category_Description").ToString())
                ELMEVEX_ProductDetails.UOM_Id = Val(HelpDT.Rows(0).Item("UOM_Id"))
                ELMEVEX_ProductDetails.UOM_Description = Trim(HelpDT.Rows(0).Item("UOM_Description").ToString())
                ELMEVEX_ProductDetails.Tax_Id = Val(HelpDT.Rows(0).Item("Tax_Id"))
                ELMEVEX_ProductDetails.Tax_Description = Trim(HelpDT.Rows(0).Item("Tax_Description").ToString())
                ELMEVEX_ProductDetails.Tax_Percentage = Val(HelpDT.Rows(0).Item("Tax_Percentage"))
                ELMEVEX_ProductDetails.Brand = Trim(HelpDT.Rows(0).Item("Brand").ToString())
                ELMEVEX_ProductDetails.Purchase_Rate = Format(Val(HelpDT.Rows(0).Item("Purchase_Rate")), "#0.00")
                ELMEVEX_ProductDetails.Sales_Rate = Format(Val(Trim(HelpDT.Rows(0).Item("Sales_Rate"))), "#0.00")
                ELMEVEX_ProductDetails.Openning_Balance = Val(HelpDT.Rows(0).Item("Openning_Balance"))
                ELMEVEX_ProductDetails.Purchase_Qty = Val(HelpDT.Rows(0).Item("Purchase_Qty"))
                ELMEVEX_ProductDetails.Sales_Qty = Val(HelpDT.Rows(0).Item("Sales_Qty"))
                ' Always 0 here, since the query selects the constant 0 as Qty_On_Hand.
                ELMEVEX_ProductDetails.Qty_On_Hand = Val(HelpDT.Rows(0).Item("Qty_On_Hand"))
                ELMEVEX_ProductDetails.Active = Trim(HelpDT.Rows(0).Item("Active").ToString())
                ELMEVEX_ProductDetails.ItemCode = Trim(HelpDT.Rows(0).Item("ItemCode").ToString())
                ELMEVEX_ProductDetails.CheckBoxSerialNo = Trim(HelpDT.Rows(0).Item("CheckBoxSerialNo").ToString())
                ELMEVEX_ProductDetails.Sec_Purchase_Rate = Trim(HelpDT.Rows(0).Item("Sec_Purchase_Rate"))

                ELMEVEX_ProductDetails.Snd_UOM = Val(HelpDT.Rows(0).Item("Snd_UOM"))
                ELMEVEX_ProductDetails.SUOM_Description = Trim(HelpDT.Rows(0).Item("SUOM_Description").ToString())


            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' Needed because Ret was already set True before copying began.
            ELMEVEX_ProductDetails.Ret = False

        End Try
        ' With no rows, the object is returned as created, without Ret being set True.
        Return ELMEVEX_ProductDetails
    End Function

End Class
End Namespace
