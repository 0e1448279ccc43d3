' Offers three product lookups that share one pattern: each fills the class-level column arrays
' StrColName, StrColCap and StrColWidth and builds the SQL text in HelpQry, then opens a help
' form. After that form is disposed, it reads the selection from the shared HelpDT table into a
' returned structure. The arrays and HelpQry must be set before PopulateControls is called,
' because they are not passed to the form as arguments. Each caller's StrCond is appended to the
' WHERE clause as raw SQL, so it must begin with a connective such as " and ".
Imports ELMEVEXAuto
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports VB = Microsoft.VisualBasic
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports APION

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Lets the user pick one product from the general product view joined to its brand. It returns
    ''' the first row of HelpDT as an ELMEVEX_ProductDetailsType with Ret set to True, or a result
    ''' whose Ret is never set to True when HelpDT has no rows.
    ''' </summary>
    Public Function ELMEVEX_ItemCode_ProductHelp_General(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductDetailsType
        ' ReDim(23) creates 24 slots, indices 0 to 23, but only 0 to 22 receive a column name and
        ' caption; slot 23 gets only a width.
        ReDim StrColName(23)
        ReDim StrColCap(23)
        ReDim StrColWidth(23)
        ' Each index ties a result column to the caption and width at the same index, so the names
        ' must match the column names the query returns.
        StrColName(0) = "Product_Details_Id" : StrColName(1) = "ItemCode" : StrColName(2) = "Product_Details_Description" : StrColName(3) = "Product_Details_Code"
        StrColName(4) = "Category_Id" : StrColName(5) = "Category_Description" : StrColName(6) = "UOM_Id" : StrColName(7) = "UOM_Description" : StrColName(8) = "Tax_Id"
        StrColName(9) = "Tax_Description" : StrColName(10) = "Tax_Percentage" : StrColName(11) = "Brand_Id" : StrColName(12) = "Purchase_Rate"
        StrColName(13) = "Sales_Rate" : StrColName(14) = "Openning_Balance" : StrColName(15) = "Purchase_Qty" : StrColName(16) = "Sales_Qty" : StrColName(17) = "Qty_On_Hand" : StrColName(18) = "Active" : StrColName(19) = "Brand" : StrColName(20) = "CheckBoxSerialNo" : StrColName(21) = "WarrantyYears" : StrColName(22) = "WarrantyMonths"

        StrColCap(0) = "Product Id" : StrColCap(1) = "ItemCode" : StrColCap(2) = "Product Description" : StrColCap(3) = "Product Code"
        StrColCap(4) = "Category Id" : StrColCap(5) = "Category" : StrColCap(6) = "UOM Id" : StrColCap(7) = "UOM " : StrColCap(8) = "Tax Id"
        StrColCap(9) = "Tax " : StrColCap(10) = "Tax Percentage" : StrColCap(11) = "Brand_Id" : StrColCap(12) = "Purchase Rate"
        StrColCap(13) = "Sales Rate" : StrColCap(14) = "Openning Balance" : StrColCap(15) = "Purchase Qty" : StrColCap(16) = "Sales Qty" : StrColCap(17) = "Stock Qty" : StrColCap(18) = "Active" : StrColCap(19) = "Brand" : StrColCap(20) = "CheckBoxSerialNo" : StrColCap(21) = "WarrantyYears" : StrColCap(22) = "WarrantyMonths"

        ' Only ItemCode, Product Description, Category, UOM, Stock Qty and Brand get a non-zero
        ' width (100, 250, 80, 80, 100, 100); every other column is given width 0.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 250 : StrColWidth(3) = 0 : StrColWidth(4) = 0 : StrColWidth(5) = 80 : StrColWidth(6) = 0 : StrColWidth(7) = 80 : StrColWidth(8) = 0
        StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0 : StrColWidth(17) = 100 : StrColWidth(18) = 0 : StrColWidth(19) = 100 : StrColWidth(20) = 0 : StrColWidth(21) = 0 : StrColWidth(22) = 0 : StrColWidth(23) = 0
        ' The left outer join keeps products that have no brand row, and isnull turns their
        ' missing brand into an empty string. "Where 1=1" lets StrCond start with " and" whether
        ' or not it adds any filter.
        HelpQry = " select Product_Details_Id,ItemCode,Product_Details_Description,Product_Details_Code,Category_Id,Category_Description,UOM_Id, " & _
               " UOM_Description,Tax_Id,Tax_Description,Tax_Percentage,V.Brand_Id,Purchase_Rate,Sales_Rate,Openning_Balance,Purchase_Qty, " & _
               " Sales_Qty,Qty_On_Hand,V.Active,isnull(B.Brand,'') as Brand,CheckBoxSerialNo,WarrantyYears,WarrantyMonths from ELMEVEX_View_Product_Details_General as V left outer join ELMEVEX_Brand_MST as B on V.Brand_Id=B.Brand_Id " & _
                " Where 1=1  "

        ' StrCond is placed before the ORDER BY, so it may contain only filter conditions and not
        ' its own sorting or grouping.
        HelpQry += StrCond
        HelpQry += " Order by Product_Details_Description "
        Dim PHelp As New frmHelp
        Dim RetStr As ELMEVEX_ProductDetailsType
        ' The dialog is shown only when PopulateControls returns True; whether or not it was
        ' shown, HelpDT is read afterwards.
        If PHelp.PopulateControls(1, "Product Details Help", 1, Trim(StrDefText), True) Then PHelp.ShowDialog()
        PHelp.Dispose()

        Try
            ' Only row 0 is read, so a single selection is assumed even if HelpDT holds more rows.
            If HelpDT.Rows.Count <> 0 Then
                RetStr.Ret = True
                RetStr.Product_Details_Id = Val(HelpDT.Rows(0)("Product_Details_Id"))
                RetStr.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                RetStr.Product_Details_Code = Val(HelpDT.Rows(0)("Product_Details_Code"))
                RetStr.Category_Id = Val(HelpDT.Rows(0)("Category_Id"))
                RetStr.Category_Description = Trim(HelpDT.Rows(0)("Category_Description") & "")
                RetStr.UOM_Id = Val(HelpDT.Rows(0)("UOM_Id"))
                RetStr.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description") & "")
                RetStr.Tax_Id = Val(HelpDT.Rows(0)("Tax_Id"))
                RetStr.Tax_Description = Trim(HelpDT.Rows(0)("Tax_Description") & "")
                RetStr.Tax_Percentage = Val(HelpDT.Rows(0)("Tax_Percentage"))
                RetStr.Brand_Id = Val(HelpDT.Rows(0)("Brand_Id"))
                ' Val followed by Format "#0.00" produces text with two decimals, for example 12.5
                ' becomes "12.50" and a non-numeric value becomes "0.00".
                RetStr.Purchase_Rate = VB.Format(Val(HelpDT.Rows(0)("Purchase_Rate")), "#0.00")
                RetStr.Sales_Rate = VB.Format(Val(Trim(HelpDT.Rows(0)("Sales_Rate"))), "#0.00")
                RetStr.Openning_Balance = Val(HelpDT.Rows(0)("Openning_Balance"))
                RetStr.Purchase_Qty = Val(HelpDT.Rows(0)("Purchase_Qty"))
                RetStr.Sales_Qty = Val(HelpDT.Rows(0)("Sales_Qty"))
                RetStr.Qty_On_Hand = Val(HelpDT.Rows(0)("Qty_On_Hand"))
                RetStr.Active = Trim(HelpDT.Rows(0)("Active") & "")
                RetStr.ItemCode = Trim(HelpDT.Rows(0)("ItemCode") & "")
                ' Brand needs no & "" guard because the query's isnull already replaces a missing
                ' brand with an empty string.
                RetStr.Brand = Trim(HelpDT.Rows(0)("Brand"))
                RetStr.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo") & "")
                RetStr.WarrantyYears = Val(HelpDT.Rows(0)("WarrantyYears"))
                RetStr.WarrantyMonths = Val(HelpDT.Rows(0)("WarrantyMonths"))

            End If
        Catch ex As Exception
            ' On any conversion failure the full exception text is shown and Ret is forced to
            ' False, though fields assigned before the failure keep their values.
            MsgBox(ex.ToString)
            RetStr.Ret = False
        End Try


        Return RetStr
    End Function

    ''' <summary>
    ''' Picks one product from branch-return detail rows joined to their headers and to the product
    ''' view. It returns the category, product, UOM, transfer quantity and serial-number flag of the
    ''' first HelpDT row as an ELMEVEX_MaterialTrans.
    ''' </summary>
    Public Function ELMEVEX_ProductDetaMTHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MaterialTrans
        ReDim StrColName(7)
        ReDim StrColCap(7)
        ReDim StrColWidth(7)
        ' These names and captions match the unaliased query columns one for one; the table
        ' prefixes PD and BRD do not appear in the result column names.
        StrColName(0) = "Category_Id" : StrColName(1) = "Category_Description" : StrColName(2) = "Product_Id" : StrColName(3) = "Product_Details_Description" : StrColName(4) = "UOM_Id"
        StrColName(5) = "UOM_Description" : StrColName(6) = "Transfer_Qty" : StrColName(7) = "CheckBoxSerialNo"

        StrColCap(0) = "Category_Id" : StrColCap(1) = "Category_Description" : StrColCap(2) = "Product_Id" : StrColCap(3) = "Product_Details_Description" : StrColCap(4) = "UOM_Id"
        StrColCap(5) = "UOM_Description" : StrColCap(6) = "Transfer_Qty" : StrColCap(7) = "CheckBoxSerialNo"

        ' Only Product_Details_Description (index 3) has a non-zero width, 250.
        StrColWidth(0) = 0 : StrColWidth(1) = 0 : StrColWidth(2) = 0 : StrColWidth(3) = 250 : StrColWidth(4) = 0 : StrColWidth(5) = 0 : StrColWidth(6) = 0 : StrColWidth(7) = 0
        ' The three tables are joined through equality conditions in the WHERE clause: header to
        ' detail on Return_Id and detail to product on Product_Id. The trailing "and 1=1" lets
        ' StrCond begin with " and".
        HelpQry = " select PD.Category_Id,PD.Category_Description,BRD.Product_Id,PD.Product_Details_Description,PD.UOM_Id,PD.UOM_Description,BRD.Transfer_Qty,PD.CheckBoxSerialNo from " & _
                " ELMEVEX_BrachReturn_Header as BRH,ELMEVEX_BrachReturn_Detail as BRD, ELMEVEX_View_Product_Details as PD where    BRH.Return_Id  = BRD.Return_Id and BRD.Product_Id = PD.Product_Details_Id " & _
                " and 1=1  "

        ' No ORDER BY follows, so the row order is whatever the database returns unless StrCond
        ' supplies one.
        HelpQry += StrCond
        Dim PHelp As New frmHelp
        Dim RetStr As ELMEVEX_MaterialTrans
        ' The first argument here is 3, not 1 as in the general product help; the remaining
        ' arguments match.
        If PHelp.PopulateControls(3, "Product Details Help", 1, Trim(StrDefText), True) Then PHelp.ShowDialog()
        PHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                RetStr.Ret = True
                RetStr.Category_Id = Val(HelpDT.Rows(0)("Category_Id"))
                RetStr.Category_Description = Trim(HelpDT.Rows(0)("Category_Description") & "")
                RetStr.Product_Id = Val(HelpDT.Rows(0)("Product_Id"))
                RetStr.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                RetStr.UOM_Id = Val(HelpDT.Rows(0)("UOM_Id"))
                RetStr.UOM_Description = Trim(HelpDT.Rows(0)("UOM_Description") & "")
                RetStr.Transfer_Qty = Val(HelpDT.Rows(0)("Transfer_Qty"))
                RetStr.CheckBoxSerialNo = Trim(HelpDT.Rows(0)("CheckBoxSerialNo") & "")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            RetStr.Ret = False
        End Try


        Return RetStr
    End Function

    ''' <summary>
    ''' Multi-select form of the branch-return product help. It uses frmHelpmulti and copies every
    ''' row of HelpDT into parallel arrays inside an ELMEVEX_MaterialTransMulti, so element i of
    ''' each array describes the same selected row.
    ''' </summary>
    Public Function ELMEVEX_ProductDetaMTHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal search As Integer = 0) As ELMEVEX_MaterialTransMulti
        ReDim StrColName(16)
        ReDim StrColCap(16)
        ReDim StrColWidth(16)
        StrColName(0) = "Category_Id" : StrColName(1) = "Category_Description" : StrColName(2) = "Product_Id" : StrColName(3) = "Product_Details_Description"
        StrColName(4) = "Act_UOM" : StrColName(5) = "ActUOM_Description" : StrColName(6) = "Act_StockQty" : StrColName(7) = "ActTransQty" : StrColName(8) = "UOM_Id"
        StrColName(9) = "UOM_Description" : StrColName(10) = "Transfer_Qty" : StrColName(11) = "CheckBoxSerialNo"
        StrColName(12) = "Snd_UOM" : StrColName(13) = "SUOM_Description" : StrColName(14) = "ReceiptQty" : StrColName(15) = "ConQty" : StrColName(16) = "ItemCode"

        StrColCap(0) = "Category_Id" : StrColCap(1) = "Category_Description" : StrColCap(2) = "Product_Id" : StrColCap(3) = "Product_Details_Description"
        ' Indices 4 to 7 are renamed to UOM, UOM_Desc, StockQty and TransferredQty because the
        ' query returns Act_UOM, the UOM description, Act_StockQty and ActTransQty under those
        ' aliases. The names set on the line above for these indices are overwritten.
        StrColName(4) = "UOM" : StrColName(5) = "UOM_Desc" : StrColName(6) = "StockQty" : StrColName(7) = "TransferredQty" : StrColCap(8) = "UOM_Id"
        StrColCap(4) = "UOM" : StrColCap(5) = "UOM_Desc" : StrColCap(6) = "StockQty" : StrColCap(7) = "TransferredQty"
        StrColCap(9) = "UOM_Description" : StrColCap(10) = "Transfer_Qty" : StrColCap(11) = "CheckBoxSerialNo"
        StrColCap(12) = "Snd_UOM" : StrColCap(13) = "SUOM_Description" : StrColCap(14) = "ReceiptQty" : StrColCap(15) = "ConQty" : StrColCap(16) = "ItemCode"

        ' Category_Id gets width 20, and Category_Description, Product_Details_Description,
        ' UOM_Desc and TransferredQty get 100 each; all other columns get 0.
        StrColWidth(0) = 20 : StrColWidth(1) = 100 : StrColWidth(2) = 0 : StrColWidth(3) = 100 : StrColWidth(4) = 0 : StrColWidth(5) = 100 : StrColWidth(6) = 0 : StrColWidth(7) = 100 : StrColWidth(8) = 0
        StrColWidth(9) = 0 : StrColWidth(10) = 0 : StrColWidth(11) = 0 : StrColWidth(12) = 0 : StrColWidth(13) = 0 : StrColWidth(14) = 0 : StrColWidth(15) = 0 : StrColWidth(16) = 0
        ' DISTINCT collapses identical rows that come from the same product appearing in several
        ' returns. The left outer join to the UOM master keeps rows whose Act_UOM has no match,
        ' and isnull reports a missing ActTransQty as 0. No "1=1" is needed because the WHERE
        ' clause already has conditions for StrCond's " and" to follow.
        HelpQry = " select distinct PD.Category_Id,PD.Category_Description,BRD.Product_Id,PD.Product_Details_Description,Act_UOM as UOM,UMMM.UOM_Description as UOM_Desc,Act_StockQty as StockQty,isnull(ActTransQty,0) as TransferredQty,PD.UOM_Id,PD.UOM_Description,BRD.Transfer_Qty,PD.CheckBoxSerialNo,PD.Snd_UOM,PD.SUOM_Description,BRD.ReceiptQty,BRD.ConQty,ItemCode from ELMEVEX_BrachReturn_Detail as BRD  left outer join ELMEVEX_UOM_MST as UMMM on Act_UOM = UMMM.UOM_Id,ELMEVEX_BrachReturn_Header as BRH, ELMEVEX_View_Product_Details as PD where    BRH.Return_Id  = BRD.Return_Id and BRD.Product_Id = PD.Product_Details_Id   "

        HelpQry += StrCond
        Dim PHelp As New frmHelpmulti
        Dim RetStr As ELMEVEX_MaterialTransMulti
        ' The caller's search value is passed straight through as the first argument, defaulting
        ' to 0, and no fifth argument is given.
        If PHelp.PopulateControls(search, "Product Details Help", 1, Trim(StrDefText)) Then PHelp.ShowDialog()
        PHelp.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim [rem] As Integer = 0
                ' [rem] is the last row index, for example 3 rows give 2, and each ReDim([rem])
                ' then creates 3 elements, indices 0 to 2.
                [rem] = HelpDT.Rows.Count - 1
                ReDim RetStr.Category_Id([rem])
                ReDim RetStr.Category_Description([rem])
                ReDim RetStr.Product_Id([rem])
                ReDim RetStr.Product_Details_Description([rem])
                ReDim RetStr.Act_UOM([rem])
                ReDim RetStr.ActUOM_Description([rem])
                ReDim RetStr.Act_StockQty([rem])
                ReDim RetStr.ActTransQty([rem])
                ReDim RetStr.UOM_Id([rem])
                ReDim RetStr.UOM_Description([rem])
                ReDim RetStr.Transfer_Qty([rem])
                ReDim RetStr.CheckBoxSerialNo([rem])
                ReDim RetStr.Snd_UOM([rem])
                ReDim RetStr.SUOM_Description([rem])
                ReDim RetStr.ReceiptQty([rem])
                ReDim RetStr.ConQty([rem])
                ReDim RetStr.ItemCode([rem])
                ' Values are read by the query's alias names (UOM, UOM_Desc, StockQty,
                ' TransferredQty) and stored in the Act_ fields, which keeps the struct's names
                ' apart from the result column names.
                For i As Integer = 0 To [rem]
                    RetStr.Category_Id(i) = Val(HelpDT.Rows(i)("Category_Id"))
                    RetStr.Category_Description(i) = Trim(HelpDT.Rows(i)("Category_Description"))
                    RetStr.Product_Id(i) = Val(HelpDT.Rows(i)("Product_Id"))
                    RetStr.Product_Details_Description(i) = Trim(HelpDT.Rows(i)("Product_Details_Description"))
                    RetStr.Act_UOM(i) = Val(HelpDT.Rows(i)("UOM"))
                    RetStr.ActUOM_Description(i) = Trim(HelpDT.Rows(i)("UOM_Desc"))
                    RetStr.Act_StockQty(i) = Val(HelpDT.Rows(i)("StockQty"))
                    RetStr.ActTransQty(i) = Val(HelpDT.Rows(i)("TransferredQty"))
                    RetStr.UOM_Id(i) = Val(HelpDT.Rows(i)("UOM_Id"))
                    RetStr.UOM_Description(i) = Trim(HelpDT.Rows(i)("UOM_Description"))
                    RetStr.Transfer_Qty(i) = Val(HelpDT.Rows(i)("Transfer_Qty"))
                    RetStr.CheckBoxSerialNo(i) = Trim(HelpDT.Rows(i)("CheckBoxSerialNo"))
                    RetStr.Snd_UOM(i) = Val(HelpDT.Rows(i)("Snd_UOM"))
                    RetStr.SUOM_Description(i) = Trim(HelpDT.Rows(i)("SUOM_Description"))
                    RetStr.ReceiptQty(i) = Val(HelpDT.Rows(i)("ReceiptQty"))
                    RetStr.ConQty(i) = Val(HelpDT.Rows(i)("ConQty"))
                    RetStr.ItemCode(i) = Trim(HelpDT.Rows(i)("ItemCode"))
                Next
                ' Ret is set only after every row has been copied, so an exception part-way
                ' through leaves Ret False even though some array elements are already filled.
                RetStr.Ret = True
            End If
        Catch ex As Exception
            ' Unlike the two single-row helps, Ret is not reset here; it stays False only because
            ' it is assigned after the loop.
            MsgBox(ex.ToString)
        End Try
        Return RetStr
    End Function

End Class
End Namespace
