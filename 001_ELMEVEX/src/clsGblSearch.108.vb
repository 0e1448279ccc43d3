' Serial-number lookups: each public function fills the class-level arrays StrColName, StrColCap
' and StrColWidth, builds a SQL query in HelpQry, opens a help dialog, and after the dialog closes
' copies rows from HelpDT into its return value. ELMEVEX_SerialNo_Help uses frmHelp and reads only
' the first row. The other functions use frmHelpmulti and copy every row into parallel arrays. The
' order matters: the arrays and HelpQry are set before PopulateControls is called, and HelpDT is
' read only after the form is disposed. These are shared fields, so each call overwrites what the
' previous call left there. Option Strict Off permits the implicit Object-to-String conversions
' that the Trim calls rely on.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient

Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns one serial chosen in the single-pick dialog. StrDefText is both the prefix filter
    ''' and the text passed to the dialog, and StrCond is appended to the WHERE clause unchanged.
    ''' StrDefText must not be Nothing, because its Length is read before the Try block and a
    ''' NullReferenceException there would not be caught.
    ''' </summary>
    Public Function ELMEVEX_SerialNo_Help(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_serial_Type
        ' Fresh arrays replace whatever the previous lookup left. The number in parentheses is the
        ' highest index, not the count.
        StrColName = New Object(11) {}
        StrColCap = New Object(11) {}
        StrColWidth = New Object(11) {}
        StrColName(0) = "SerialId"
        StrColName(1) = "ProductId"
        StrColName(2) = "SerialNo"
        StrColName(3) = "BranchId"
        StrColName(4) = "Type"
        StrColName(5) = "SerialDate"
        StrColName(6) = "ExpiryDate"
        StrColName(7) = "Product_Details_Description"
        StrColName(8) = "Category_Id"
        StrColName(9) = "Category_Description"
        StrColName(10) = "ItemCode"
        StrColCap(0) = "SerialId"
        StrColCap(1) = "ProductId"
        StrColCap(2) = "SerialNo"
        StrColCap(3) = "BranchId"
        StrColCap(4) = "Type"
        StrColCap(5) = "SerialDate"
        StrColCap(6) = "ExpiryDate"
        StrColCap(7) = "Product_Details_Description"
        StrColCap(8) = "Category_Id"
        StrColCap(9) = "Category_Description"
        StrColCap(10) = "ItemCode"
        ' Only SerialId, SerialNo and Product_Details_Description get a nonzero width. The
        ' zero-width columns are still in HelpDT and are copied below.
        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 150
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 200
        StrColWidth(8) = 0
        StrColWidth(9) = 0
        StrColWidth(10) = 0
        ' With these comma joins, a serial appears only when its header has detail rows and a
        ' product-details row exists with the same company and warehouse. Style 103 turns the
        ' dates into dd/mm/yyyy text of ten characters, so SlDate and ExpDate receive strings
        ' rather than date values.
        HelpQry = " Select H.SerialId,D.ProductId,SerialNo,D.BranchId,D.Type,convert(varchar(10),SerialDate,103) as SerialDate,convert(varchar(10),ExpiryDate,103) as ExpiryDate,Product_Details_Description,Category_Id,Category_Description,ItemCode from TblSerialNoHdr H,TblSerialNoDtl D,ELMEVEX_View_Product_Details PD where H.SerialId=D.SerialId and PD.Product_Details_Id=D.ProductId and pd.CompanyId=h.CompanyId and pd.Warehouse_Id=h.WareHouseId  "
        ' StrCond lands right after the join conditions, so a non-empty value must begin with a
        ' connective such as " and " and supply its own leading space.
        HelpQry = HelpQry & StrCond
        ' The trailing % makes this a prefix match, and doubling single quotes keeps typed text
        ' inside the literal. For example, " AB'1 " trims to AB'1 and becomes like 'AB''1%', which
        ' matches serials beginning with AB'1. Empty text adds no filter.
        If StrDefText.Length > 0 Then HelpQry &= " and SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        Dim frmObj As New frmHelp
        ' The dialog is shown only when PopulateControls returns True. Otherwise execution
        ' continues and HelpDT is read as it stands.
        If frmObj.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText), True) Then frmObj.ShowDialog()
        frmObj.Dispose()
        Try
            ' With no rows, nothing is assigned and Ret is never set to True. If HelpDT is
            ' Nothing, reading Rows throws inside the Try and the Catch handles it.
            If HelpDT.Rows.Count <> 0 Then
                ' Ret turns True before the fields are copied. A NULL in any column passed to Trim
                ' without ToString cannot convert to String and throws. The catch then shows the
                ' message and returns with Ret False.
                ELMEVEX_SerialNo_Help.Ret = True

                ' Val turns the column value into a Double. Only the first row is read, even when
                ' HelpDT holds more.
                ELMEVEX_SerialNo_Help.SerialId = Val(HelpDT.Rows(0)("SerialId"))
                ELMEVEX_SerialNo_Help.ProductId = Val(HelpDT.Rows(0)("ProductId"))
                ELMEVEX_SerialNo_Help.SerialNo = Trim(HelpDT.Rows(0)("SerialNo"))
                ELMEVEX_SerialNo_Help.BranchId = Trim(HelpDT.Rows(0)("BranchId"))
                ELMEVEX_SerialNo_Help.SlDate = Trim(HelpDT.Rows(0)("SerialDate"))
                ' ToString turns a NULL expiry into an empty string, so this field tolerates NULL
                ' where the plain Trim calls do not.
                ELMEVEX_SerialNo_Help.ExpDate = Trim(HelpDT.Rows(0)("ExpiryDate").ToString)
                ELMEVEX_SerialNo_Help.Type = Trim(HelpDT.Rows(0)("Type"))
                ELMEVEX_SerialNo_Help.Product_Details_Description = Trim(HelpDT.Rows(0)("Product_Details_Description"))
                ELMEVEX_SerialNo_Help.Category_Description = Trim(HelpDT.Rows(0)("Category_Description"))
                ELMEVEX_SerialNo_Help.Category_Id = Val(HelpDT.Rows(0)("Category_Id"))
                ELMEVEX_SerialNo_Help.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
            End If
        Catch ex As Exception
            ELMEVEX_SerialNo_Help.Ret = False
            ' ex.ToString shows the full exception with its stack trace.
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Multi-pick lookup over serials in TblDCSerialNo. It returns parallel arrays with one entry
    ''' per row left in HelpDT after the frmHelpmulti dialog. The parameter rules are the same as
    ''' for ELMEVEX_SerialNo_Help.
    ''' </summary>
    Public Function ELMEVEX_DCReturn_multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_serial_multitype
        ' Seven columns, indexes 0 through 6, all filled below.
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "SerialId"
        StrColName(1) = "ProductId"
        StrColName(2) = "SerialNo"
        StrColName(3) = "BranchId"
        StrColName(4) = "Type"
        StrColName(5) = "SerialDate"
        StrColName(6) = "ExpiryDate"

        StrColCap(0) = "SerialId"
        StrColCap(1) = "ProductId"
        StrColCap(2) = "SerialNo"
        StrColCap(3) = "BranchId"
        StrColCap(4) = "Type"
        StrColCap(5) = "SerialDate"
        StrColCap(6) = "ExpiryDate"

        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 350
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        ' Serials come from TblDCSerialNo joined to their header rows. There is no product view
        ' join here, so no description, category or item code is returned.
        HelpQry = " Select D.SerialId,D.ProductId,SerialNo,D.BranchId,Type,convert(varchar(10),SerialDate,103) as SerialDate,convert(varchar(10),ExpiryDate,103) as ExpiryDate from TblDCSerialNo D, TblSerialNoHdr SH Where D.SerialId=SH.SerialId  "
        HelpQry = HelpQry & StrCond
        If StrDefText.Length > 0 Then HelpQry &= " and SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        Dim frmObj As New frmHelpmulti
        ' Unlike the single-pick call, this PopulateControls call passes four arguments.
        If frmObj.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText)) Then frmObj.ShowDialog()
        frmObj.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                ' i is the upper bound, not the count. Three rows give i = 2, so each ReDim makes
                ' arrays with indexes 0 to 2 and the loop visits j = 0, 1 and 2.
                i = HelpDT.Rows.Count - 1
                ' ReDim without Preserve creates new arrays, so every array in the result has
                ' exactly one slot per HelpDT row.
                ReDim ELMEVEX_DCReturn_multi.SerialId(i)
                ReDim ELMEVEX_DCReturn_multi.ProductId(i)
                ReDim ELMEVEX_DCReturn_multi.SerialNo(i)
                ReDim ELMEVEX_DCReturn_multi.BranchId(i)
                ReDim ELMEVEX_DCReturn_multi.ExpDate(i)
                ReDim ELMEVEX_DCReturn_multi.SlDate(i)
                ReDim ELMEVEX_DCReturn_multi.Type(i)
                ' Ret is set before the loop. If a row throws partway, the Catch sets Ret back to
                ' False and the arrays keep the rows already copied.
                ELMEVEX_DCReturn_multi.Ret = True
                For j = 0 To i
                    ELMEVEX_DCReturn_multi.SerialId(j) = Val(HelpDT.Rows(j)("SerialId"))
                    ELMEVEX_DCReturn_multi.ProductId(j) = Val(HelpDT.Rows(j)("ProductId"))
                    ELMEVEX_DCReturn_multi.SerialNo(j) = Trim(HelpDT.Rows(j)("SerialNo"))
                    ELMEVEX_DCReturn_multi.BranchId(j) = Trim(HelpDT.Rows(j)("BranchId"))
                    ELMEVEX_DCReturn_multi.SlDate(j) = Trim(HelpDT.Rows(j)("SerialDate"))
                    ' As in the single pick, only ExpiryDate goes through ToString. A NULL there
                    ' gives an empty string, while a NULL in any other Trim column throws.
                    ELMEVEX_DCReturn_multi.ExpDate(j) = Trim(HelpDT.Rows(j)("ExpiryDate").ToString)
                    ELMEVEX_DCReturn_multi.Type(j) = Trim(HelpDT.Rows(j)("Type"))
                Next
            End If
        Catch ex As Exception
            ELMEVEX_DCReturn_multi.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Multi-pick lookup of serials linked to ELMEVEX_Delivery_Chellan_Detail rows. The result
    ''' layout matches ELMEVEX_DCReturn_multi.
    ''' </summary>
    Public Function ELMEVEX_Sales_DCSerial_multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_serial_multitype
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "SerialId"
        StrColName(1) = "ProductId"
        StrColName(2) = "SerialNo"
        StrColName(3) = "BranchId"
        StrColName(4) = "Type"
        StrColName(5) = "SerialDate"
        StrColName(6) = "ExpiryDate"

        StrColCap(0) = "SerialId"
        StrColCap(1) = "ProductId"
        StrColCap(2) = "SerialNo"
        StrColCap(3) = "BranchId"
        StrColCap(4) = "Type"
        StrColCap(5) = "SerialDate"
        StrColCap(6) = "ExpiryDate"

        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 350
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        ' The extra join yields one result row per matching detail row, so a serial can appear
        ' more than once when DCId matches several detail rows. Type is read from the header SH.
        HelpQry = "Select D.SerialId,D.ProductId,SerialNo,D.BranchId,SH.Type,convert(varchar(10),SerialDate,103) as SerialDate,convert(varchar(10),ExpiryDate,103) as ExpiryDate " & _
                  "from TblDCSerialNo D,ELMEVEX_Delivery_Chellan_Detail DD,TblSerialNoHdr SH Where DCId=Delivery_Chellan_Id and D.SerialId=SH.SerialId "
        HelpQry = HelpQry & StrCond
        If StrDefText.Length > 0 Then HelpQry &= " and SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        Dim frmObj As New frmHelpmulti
        If frmObj.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText)) Then frmObj.ShowDialog()
        frmObj.Dispose()
        Try
            ' Sizing and copying work as in ELMEVEX_DCReturn_multi: the arrays get one entry per
            ' HelpDT row.
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_Sales_DCSerial_multi.SerialId(i)
                ReDim ELMEVEX_Sales_DCSerial_multi.ProductId(i)
                ReDim ELMEVEX_Sales_DCSerial_multi.SerialNo(i)
                ReDim ELMEVEX_Sales_DCSerial_multi.BranchId(i)
                ReDim ELMEVEX_Sales_DCSerial_multi.ExpDate(i)
                ReDim ELMEVEX_Sales_DCSerial_multi.SlDate(i)
                ReDim ELMEVEX_Sales_DCSerial_multi.Type(i)
                ELMEVEX_Sales_DCSerial_multi.Ret = True
                For j = 0 To i
                    ELMEVEX_Sales_DCSerial_multi.SerialId(j) = Val(HelpDT.Rows(j)("SerialId"))
                    ELMEVEX_Sales_DCSerial_multi.ProductId(j) = Val(HelpDT.Rows(j)("ProductId"))
                    ELMEVEX_Sales_DCSerial_multi.SerialNo(j) = Trim(HelpDT.Rows(j)("SerialNo"))
                    ELMEVEX_Sales_DCSerial_multi.BranchId(j) = Trim(HelpDT.Rows(j)("BranchId"))
                    ELMEVEX_Sales_DCSerial_multi.SlDate(j) = Trim(HelpDT.Rows(j)("SerialDate"))
                    ELMEVEX_Sales_DCSerial_multi.ExpDate(j) = Trim(HelpDT.Rows(j)("ExpiryDate").ToString)
                    ELMEVEX_Sales_DCSerial_multi.Type(j) = Trim(HelpDT.Rows(j)("Type"))
                Next
            End If
        Catch ex As Exception
            ELMEVEX_Sales_DCSerial_multi.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Multi-pick lookup over serial header and detail rows, with the same result layout as
    ''' ELMEVEX_DCReturn_multi.
    ''' </summary>
    Public Function ELMEVEX_SuppilerReturn_multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_serial_multitype
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "SerialId"
        StrColName(1) = "ProductId"
        StrColName(2) = "SerialNo"
        StrColName(3) = "BranchId"
        StrColName(4) = "Type"
        StrColName(5) = "SerialDate"
        StrColName(6) = "ExpiryDate"

        StrColCap(0) = "SerialId"
        StrColCap(1) = "ProductId"
        StrColCap(2) = "SerialNo"
        StrColCap(3) = "BranchId"
        StrColCap(4) = "Type"
        StrColCap(5) = "SerialDate"
        StrColCap(6) = "ExpiryDate"

        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 350
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        ' This is the same query that ELMEVEX_ItemReturnFromCust_multi uses. Only the caller's
        ' StrCond tells the two lookups apart.
        HelpQry = " Select SH.SerialId,SH.ProductId,SerialNo,SH.BranchId,SH.Type,convert(varchar(10),SerialDate,103) as SerialDate,convert(varchar(10),ExpiryDate,103) as ExpiryDate from TblSerialNoHdr SH, TblSerialNoDtl SD where SD.SerialId =SH.SerialId   "
        HelpQry = HelpQry & StrCond
        If StrDefText.Length > 0 Then HelpQry &= " and SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        Dim frmObj As New frmHelpmulti
        If frmObj.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText)) Then frmObj.ShowDialog()
        frmObj.Dispose()
        Try
            ' Sizing and copying work as in ELMEVEX_DCReturn_multi: the arrays get one entry per
            ' HelpDT row.
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_SuppilerReturn_multi.SerialId(i)
                ReDim ELMEVEX_SuppilerReturn_multi.ProductId(i)
                ReDim ELMEVEX_SuppilerReturn_multi.SerialNo(i)
                ReDim ELMEVEX_SuppilerReturn_multi.BranchId(i)
                ReDim ELMEVEX_SuppilerReturn_multi.ExpDate(i)
                ReDim ELMEVEX_SuppilerReturn_multi.SlDate(i)
                ReDim ELMEVEX_SuppilerReturn_multi.Type(i)
                ELMEVEX_SuppilerReturn_multi.Ret = True
                For j = 0 To i
                    ELMEVEX_SuppilerReturn_multi.SerialId(j) = Val(HelpDT.Rows(j)("SerialId"))
                    ELMEVEX_SuppilerReturn_multi.ProductId(j) = Val(HelpDT.Rows(j)("ProductId"))
                    ELMEVEX_SuppilerReturn_multi.SerialNo(j) = Trim(HelpDT.Rows(j)("SerialNo"))
                    ELMEVEX_SuppilerReturn_multi.BranchId(j) = Trim(HelpDT.Rows(j)("BranchId"))
                    ELMEVEX_SuppilerReturn_multi.SlDate(j) = Trim(HelpDT.Rows(j)("SerialDate"))
                    ELMEVEX_SuppilerReturn_multi.ExpDate(j) = Trim(HelpDT.Rows(j)("ExpiryDate").ToString)
                    ELMEVEX_SuppilerReturn_multi.Type(j) = Trim(HelpDT.Rows(j)("Type"))
                Next
            End If
        Catch ex As Exception
            ELMEVEX_SuppilerReturn_multi.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' The body matches ELMEVEX_SuppilerReturn_multi line for line, so a change made to one needs
    ''' the same change in the other to keep them alike.
    ''' </summary>
    Public Function ELMEVEX_ItemReturnFromCust_multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_serial_multitype
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "SerialId"
        StrColName(1) = "ProductId"
        StrColName(2) = "SerialNo"
        StrColName(3) = "BranchId"
        StrColName(4) = "Type"
        StrColName(5) = "SerialDate"
        StrColName(6) = "ExpiryDate"

        StrColCap(0) = "SerialId"
        StrColCap(1) = "ProductId"
        StrColCap(2) = "SerialNo"
        StrColCap(3) = "BranchId"
        StrColCap(4) = "Type"
        StrColCap(5) = "SerialDate"
        StrColCap(6) = "ExpiryDate"

        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 350
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0

        ' This is identical to the ELMEVEX_SuppilerReturn_multi query. Only StrCond narrows it
        ' differently.
        HelpQry = " Select SH.SerialId,SH.ProductId,SerialNo,SH.BranchId,SH.Type,convert(varchar(10),SerialDate,103) as SerialDate,convert(varchar(10),ExpiryDate,103) as ExpiryDate from TblSerialNoHdr SH, TblSerialNoDtl SD where SD.SerialId =SH.SerialId   "
        HelpQry = HelpQry & StrCond
        If StrDefText.Length > 0 Then HelpQry &= " and SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        Dim frmObj As New frmHelpmulti
        If frmObj.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText)) Then frmObj.ShowDialog()
        frmObj.Dispose()
        Try
            ' Sizing and copying work as in ELMEVEX_DCReturn_multi: the arrays get one entry per
            ' HelpDT row.
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_ItemReturnFromCust_multi.SerialId(i)
                ReDim ELMEVEX_ItemReturnFromCust_multi.ProductId(i)
                ReDim ELMEVEX_ItemReturnFromCust_multi.SerialNo(i)
                ReDim ELMEVEX_ItemReturnFromCust_multi.BranchId(i)
                ReDim ELMEVEX_ItemReturnFromCust_multi.ExpDate(i)
                ReDim ELMEVEX_ItemReturnFromCust_multi.SlDate(i)
                ReDim ELMEVEX_ItemReturnFromCust_multi.Type(i)
                ELMEVEX_ItemReturnFromCust_multi.Ret = True
                For j = 0 To i
                    ELMEVEX_ItemReturnFromCust_multi.SerialId(j) = Val(HelpDT.Rows(j)("SerialId"))
                    ELMEVEX_ItemReturnFromCust_multi.ProductId(j) = Val(HelpDT.Rows(j)("ProductId"))
                    ELMEVEX_ItemReturnFromCust_multi.SerialNo(j) = Trim(HelpDT.Rows(j)("SerialNo"))
                    ELMEVEX_ItemReturnFromCust_multi.BranchId(j) = Trim(HelpDT.Rows(j)("BranchId"))
                    ELMEVEX_ItemReturnFromCust_multi.SlDate(j) = Trim(HelpDT.Rows(j)("SerialDate"))
                    ELMEVEX_ItemReturnFromCust_multi.ExpDate(j) = Trim(HelpDT.Rows(j)("ExpiryDate").ToString)
                    ELMEVEX_ItemReturnFromCust_multi.Type(j) = Trim(HelpDT.Rows(j)("Type"))
                Next
            End If
        Catch ex As Exception
            ELMEVEX_ItemReturnFromCust_multi.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function


    ''' <summary>
    ''' Multi-pick lookup over branch-transfer serials. It works like the other multi functions but
    ''' returns its own type with an extra TransferId array. Its date fields are named SerialDate
    ''' and ExpiryDate rather than SlDate and ExpDate.
    ''' </summary>
    Public Function ELMEVEX_MTReceipt_multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_MTReceipt_multitype
        ' Eight columns, indexes 0 through 7, where the last one is TransferId.
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}
        StrColName(0) = "SerialId"
        StrColName(1) = "ProductId"
        StrColName(2) = "SerialNo"
        StrColName(3) = "BranchId"
        StrColName(4) = "Type"
        StrColName(5) = "SerialDate"
        StrColName(6) = "ExpiryDate"
        StrColName(7) = "TransferId"

        StrColCap(0) = "SerialId"
        StrColCap(1) = "ProductId"
        StrColCap(2) = "SerialNo"
        StrColCap(3) = "BranchId"
        StrColCap(4) = "Type"
        StrColCap(5) = "SerialDate"
        StrColCap(6) = "ExpiryDate"
        StrColCap(7) = "TransferId"

        ' SerialId gets width 18 here, against 20 in the other lookups.
        StrColWidth(0) = 18
        StrColWidth(1) = 0
        StrColWidth(2) = 350
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0

        ' Ids, branch and TransferId come from TblBranchTransferSerialNo. The serial number, type
        ' and dates come from the TblSerialNoHdr row it joins to.
        HelpQry = " select BT.SerialId,BT.ProductId,SD.SerialNo," &
                  "BT.BranchId,SD.Type,convert(varchar(10),SD.SerialDate,103) as SerialDate,convert(varchar(10),SD.ExpiryDate,103) as ExpiryDate," &
                  "BT.TransferId from TblBranchTransferSerialNo as BT,TblSerialNoHdr as SD where BT.SerialId = SD.SerialId  "
        HelpQry = HelpQry & StrCond
        ' Here SerialNo is qualified with SD, the alias that TblSerialNoHdr carries in this query.
        If StrDefText.Length > 0 Then HelpQry &= " and SD.SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        Dim frmObj As New frmHelpmulti
        If frmObj.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText)) Then frmObj.ShowDialog()
        frmObj.Dispose()
        Try
            ' Sizing and copying work as in ELMEVEX_DCReturn_multi, plus a TransferId array of
            ' the same length.
            If HelpDT.Rows.Count <> 0 Then
                Dim i As Integer
                i = HelpDT.Rows.Count - 1
                ReDim ELMEVEX_MTReceipt_multi.SerialId(i)
                ReDim ELMEVEX_MTReceipt_multi.ProductId(i)
                ReDim ELMEVEX_MTReceipt_multi.SerialNo(i)
                ReDim ELMEVEX_MTReceipt_multi.BranchId(i)
                ReDim ELMEVEX_MTReceipt_multi.Type(i)
                ReDim ELMEVEX_MTReceipt_multi.SerialDate(i)
                ReDim ELMEVEX_MTReceipt_multi.ExpiryDate(i)
                ReDim ELMEVEX_MTReceipt_multi.TransferId(i)
                ELMEVEX_MTReceipt_multi.Ret = True
                For j = 0 To i
                    ELMEVEX_MTReceipt_multi.SerialId(j) = Val(HelpDT.Rows(j)("SerialId"))
                    ELMEVEX_MTReceipt_multi.ProductId(j) = Val(HelpDT.Rows(j)("ProductId"))
                    ELMEVEX_MTReceipt_multi.SerialNo(j) = Trim(HelpDT.Rows(j)("SerialNo"))
                    ELMEVEX_MTReceipt_multi.BranchId(j) = Trim(HelpDT.Rows(j)("BranchId"))
                    ELMEVEX_MTReceipt_multi.SerialDate(j) = Trim(HelpDT.Rows(j)("SerialDate"))
                    ELMEVEX_MTReceipt_multi.ExpiryDate(j) = Trim(HelpDT.Rows(j)("ExpiryDate").ToString)
                    ELMEVEX_MTReceipt_multi.Type(j) = Trim(HelpDT.Rows(j)("Type"))
                    ' TransferId passes through Trim, so it is kept as text, and a NULL there
                    ' throws into the Catch.
                    ELMEVEX_MTReceipt_multi.TransferId(j) = Trim(HelpDT.Rows(j)("TransferId"))
                Next
            End If
        Catch ex As Exception
            ' Same failure path as the other lookups: the full exception text is shown and Ret
            ' ends as False.
            ELMEVEX_MTReceipt_multi.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
