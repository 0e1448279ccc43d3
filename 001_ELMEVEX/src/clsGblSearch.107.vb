' Each public function runs one lookup dialog over a query (salesman commission targets,
' categories, products, tax rates, serial numbers) and returns the choice as a structure. All of
' them follow the same sequence on shared class state. First they fill StrColName, StrColCap and
' StrColWidth with one entry per query column and assign the SQL text to HelpQry. Then they build
' a frmHelp or frmHelpmulti, call PopulateControls, and show the form modally only when that call
' returns True. After the form is disposed, single-choice functions copy the first row of the
' shared HelpDT table and multi-choice functions copy every row into parallel arrays, setting Ret
' True only when HelpDT has rows. Each call overwrites these shared fields, so their values belong
' to whichever lookup ran last.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class clsGblSearch
    #Region "Sales Man Commission Help"

    ''' <summary>
    ''' Returns the first HelpDT row as commission and target figures for one salesman, joined to
    ''' that user's id, name and code. StrDefText is trimmed and handed to the form. StrCond is
    ''' appended to the WHERE clause as raw SQL.
    ''' </summary>
    Public Function ELMEVEX_SalesManCommHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_SalesManComm
        Dim ELMEVEX As ELMEVEX_SalesManComm

        ' Each array gets one more slot than the 28 columns filled below. Position n in all three
        ' arrays describes the nth column of the SELECT, so the three arrays and the query must be
        ' edited together.
        StrColName = New Object(28) {}
        StrColCap = New Object(28) {}
        StrColWidth = New Object(28) {}
        StrColName(0) = "User_Id"
        StrColName(1) = "User_Name"
        StrColName(2) = "COMMISSION_ID"
        StrColName(3) = "SALES_MAN_ID "
        StrColName(4) = "[YEAR] "
        StrColName(5) = "COMMISSION_BY "
        StrColName(6) = "COMMISSION_PERCENTAGE "
        StrColName(7) = "COMMISSION_AMOUNT "
        StrColName(8) = "MONTHLY_TARGET_JAN "
        StrColName(9) = "MONTHLY_TARGET_FEB "
        StrColName(10) = "MONTHLY_TARGET_MAR "
        StrColName(11) = "MONTHLY_TARGET_APR "
        StrColName(12) = "MONTHLY_TARGET_MAY "
        StrColName(13) = "MONTHLY_TARGET_JUN "
        StrColName(14) = "MONTHLY_TARGET_JUL "
        StrColName(15) = "MONTHLY_TARGET_AUG "
        StrColName(16) = "MONTHLY_TARGET_SEP "
        StrColName(17) = "MONTHLY_TARGET_OCT "
        StrColName(18) = "MONTHLY_TARGET_NOV "
        StrColName(19) = "MONTHLY_TARGET_DEC "
        StrColName(20) = "QUARTERLY_TARGET_ONE "
        StrColName(21) = "QUARTERLY_TARGET_TWO "
        StrColName(22) = "QUARTERLY_TARGET_THREE "
        StrColName(23) = "QUARTERLY_TARGET_FOUR "
        StrColName(24) = "HALF_TARGET_ONE "
        StrColName(25) = "HALF_TARGET_TWO "
        StrColName(26) = "YEARLY_TARGET "
        StrColName(27) = "User_Code"

        StrColCap(0) = "User_Id"
        StrColCap(1) = "User_Name"
        StrColCap(2) = "COMMISSION_ID"
        StrColCap(3) = "SALES_MAN_ID "
        StrColCap(4) = "[YEAR] "
        StrColCap(5) = "COMMISSION_BY "
        StrColCap(6) = "COMMISSION_PERCENTAGE "
        StrColCap(7) = "COMMISSION_AMOUNT "
        StrColCap(8) = "MONTHLY_TARGET_JAN "
        StrColCap(9) = "MONTHLY_TARGET_FEB "
        StrColCap(10) = "MONTHLY_TARGET_MAR "
        StrColCap(11) = "MONTHLY_TARGET_APR "
        StrColCap(12) = "MONTHLY_TARGET_MAY "
        StrColCap(13) = "MONTHLY_TARGET_JUN "
        StrColCap(14) = "MONTHLY_TARGET_JUL "
        StrColCap(15) = "MONTHLY_TARGET_AUG "
        StrColCap(16) = "MONTHLY_TARGET_SEP "
        StrColCap(17) = "MONTHLY_TARGET_OCT "
        StrColCap(18) = "MONTHLY_TARGET_NOV "
        StrColCap(19) = "MONTHLY_TARGET_DEC "
        StrColCap(20) = "QUARTERLY_TARGET_ONE "
        StrColCap(21) = "QUARTERLY_TARGET_TWO "
        StrColCap(22) = "QUARTERLY_TARGET_THREE "
        StrColCap(23) = "QUARTERLY_TARGET_FOUR "
        StrColCap(24) = "HALF_TARGET_ONE "
        StrColCap(25) = "HALF_TARGET_TWO "
        StrColCap(26) = "YEARLY_TARGET "
        StrColCap(27) = "User_Code"

        ' Only User_Name, YEAR and COMMISSION_BY get a width of 150; every other column is given
        ' 0.
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        StrColWidth(2) = 0
        StrColWidth(3) = 0
        StrColWidth(4) = 150
        StrColWidth(5) = 150
        StrColWidth(6) = 0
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
        StrColWidth(23) = 0
        StrColWidth(24) = 0
        StrColWidth(25) = 0
        StrColWidth(26) = 0
        StrColWidth(27) = 0

        ' The trailing 1=1 lets callers add filters without checking whether a WHERE already
        ' exists. There is no space after it, so StrCond must begin with one. For example, " and
        ' US.User_Id = 5" yields "...and 1=1 and US.User_Id = 5 Order by SMC.SALES_MAN_ID Desc".
        HelpQry = "select US.User_Id,US.User_Name,SMC.COMMISSION_ID,SMC.SALES_MAN_ID,SMC.[YEAR],SMC.COMMISSION_BY,SMC.COMMISSION_PERCENTAGE,SMC.COMMISSION_AMOUNT,SMC.MONTHLY_TARGET_JAN,SMC.MONTHLY_TARGET_FEB,SMC.MONTHLY_TARGET_MAR,SMC.MONTHLY_TARGET_APR,SMC.MONTHLY_TARGET_MAY,SMC.MONTHLY_TARGET_JUN,SMC.MONTHLY_TARGET_JUL,SMC.MONTHLY_TARGET_AUG,SMC.MONTHLY_TARGET_SEP,SMC.MONTHLY_TARGET_OCT,SMC.MONTHLY_TARGET_NOV,SMC.MONTHLY_TARGET_DEC,SMC.QUARTERLY_TARGET_ONE,SMC.QUARTERLY_TARGET_TWO,SMC.QUARTERLY_TARGET_THREE,SMC.QUARTERLY_TARGET_FOUR,SMC.HALF_TARGET_ONE,SMC.HALF_TARGET_TWO,SMC.YEARLY_TARGET,US.User_Code from ELMEVEX_USER_MST as US,ELMEVEX_SALES_MAN_COMMISSION as SMC where SMC.SALES_MAN_ID = US.User_Id and 1=1"
        ' StrCond is concatenated unescaped, so any quoting inside it is the caller's job.
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by SMC.SALES_MAN_ID Desc"

        ' HelpQry and the column arrays are all assigned before PopulateControls runs. The dialog
        ' opens only when that call returns True; otherwise the code goes straight to reading
        ' HelpDT.
        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "Sales Man Commission Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            ' With no rows in HelpDT, no field is assigned, so callers should test Ret before
            ' trusting any other field.
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX.Ret = True
                ELMEVEX.User_Id = Val(HelpDT.Rows(0).Item(0))
                ELMEVEX.User_Name = Trim(HelpDT.Rows(0).Item(1))
                ' Appending "" turns a database null into an empty string, and Val("") gives 0. A
                ' NULL COMMISSION_ID therefore comes back as 0 rather than raising an error.
                ' User_Id and SALES_MAN_ID are read without this guard.
                ELMEVEX.COMMISSION_ID = Val(HelpDT.Rows(0).Item(2) & "")
                ELMEVEX.SALES_MAN_ID = Val(HelpDT.Rows(0).Item(3))
                ELMEVEX.YEAR = Trim(HelpDT.Rows(0).Item(4) & "")
                ELMEVEX.COMMISSION_BY = Trim(HelpDT.Rows(0).Item(5) & "")
                ELMEVEX.COMMISSION_PERCENTAGE = Val(HelpDT.Rows(0).Item(6) & "")
                ELMEVEX.COMMISSION_AMOUNT = Val(HelpDT.Rows(0).Item(7) & "")
                ELMEVEX.MONTHLY_TARGET_JAN = Val(HelpDT.Rows(0).Item(8) & "")
                ELMEVEX.MONTHLY_TARGET_FEB = Val(HelpDT.Rows(0).Item(9) & "")
                ELMEVEX.MONTHLY_TARGET_MAR = Val(HelpDT.Rows(0).Item(10) & "")
                ELMEVEX.MONTHLY_TARGET_APR = Val(HelpDT.Rows(0).Item(11) & "")
                ELMEVEX.MONTHLY_TARGET_MAY = Val(HelpDT.Rows(0).Item(12) & "")
                ELMEVEX.MONTHLY_TARGET_JUN = Val(HelpDT.Rows(0).Item(13) & "")
                ELMEVEX.MONTHLY_TARGET_JUL = Val(HelpDT.Rows(0).Item(14) & "")
                ELMEVEX.MONTHLY_TARGET_AUG = Val(HelpDT.Rows(0).Item(15) & "")
                ELMEVEX.MONTHLY_TARGET_SEP = Val(HelpDT.Rows(0).Item(16) & "")
                ELMEVEX.MONTHLY_TARGET_OCT = Val(HelpDT.Rows(0).Item(17) & "")
                ELMEVEX.MONTHLY_TARGET_NOV = Val(HelpDT.Rows(0).Item(18) & "")
                ELMEVEX.MONTHLY_TARGET_DEC = Val(HelpDT.Rows(0).Item(19) & "")
                ELMEVEX.QUARTERLY_TARGET_ONE = Val(HelpDT.Rows(0).Item(20) & "")
                ELMEVEX.QUARTERLY_TARGET_TWO = Val(HelpDT.Rows(0).Item(21) & "")
                ELMEVEX.QUARTERLY_TARGET_THREE = Val(HelpDT.Rows(0).Item(22) & "")
                ELMEVEX.QUARTERLY_TARGET_FOUR = Val(HelpDT.Rows(0).Item(23) & "")
                ELMEVEX.HALF_TARGET_ONE = Val(HelpDT.Rows(0).Item(24) & "")
                ELMEVEX.HALF_TARGET_TWO = Val(HelpDT.Rows(0).Item(25) & "")
                ELMEVEX.YEARLY_TARGET = Val(HelpDT.Rows(0).Item(26) & "")
                ELMEVEX.User_Code = Trim(HelpDT.Rows(0).Item(27) & "")
            End If
        Catch ex As Exception
            ' Fields copied before the failure keep their values, but Ret is forced False so the
            ' partial result is not taken as a selection.
            ELMEVEX.Ret = False
            MsgBox(ex.ToString)
        End Try

        ELMEVEX_SalesManCommHelp = ELMEVEX

    End Function
    #End Region
    #Region "Category Help"
    ''' <summary>
    ''' Single-choice category lookup over the product details view. It returns Category_Id,
    ''' Category_Description and Active from the first HelpDT row.
    ''' </summary>
    Public Function ELMEVEX_CategoryHelHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_CategoryHel
        Dim ELMEVEX As ELMEVEX_CategoryHel

        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}
        StrColName(0) = "Category_Id"
        StrColName(1) = "Category_Description"
        StrColName(2) = "Active"
        StrColCap(0) = "Category Id"
        StrColCap(1) = "Category Description"
        StrColCap(2) = "Active"
        StrColWidth(0) = 0
        StrColWidth(1) = 360
        StrColWidth(2) = 0


        ' Distinct collapses repeated (Category_Id, Category_Description, Active) rows that the
        ' view returns. The leading space before StrCond is still the caller's to supply.
        HelpQry = " select Distinct Category_Id,Category_Description,Active  from ELMEVEX_View_Product_Details where 1=1 "

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Category_Description"

        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "Category Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX.Ret = True
                ' Id and description are read by position and Active by name. Reordering the
                ' SELECT therefore affects only the first two, and Trim here has no "" guard
                ' against nulls.
                ELMEVEX.Category_Id = Val(HelpDT.Rows(0).Item(0))
                ELMEVEX.Category_Description = Trim(HelpDT.Rows(0).Item(1))
                ELMEVEX.Active = Trim(HelpDT.Rows(0).Item("Active"))
            End If
        Catch ex As Exception
            ELMEVEX.Ret = False
            MsgBox(ex.ToString)
        End Try

        ELMEVEX_CategoryHelHelp = ELMEVEX

    End Function
    #End Region
    #Region "Product Help"

    ''' <summary>
    ''' Multi-select product lookup through frmHelpmulti. Every HelpDT row is copied into three
    ''' parallel arrays, so element i of Product_Details_Id, Product_Details_Description and Active
    ''' describe the same product.
    ''' </summary>
    Public Function ELMEVEX_ProductHelHelpMulti(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductHelMulti
        Dim ELMEVEX As ELMEVEX_ProductHelMulti
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "Product_Details_Description"
        StrColName(2) = "Active"
        StrColCap(0) = "Product_Details_Id"
        StrColCap(1) = "Product_Details_Description"
        StrColCap(2) = "Active"
        ' Unlike the single-choice product lookup, the id column here has a width of 50.
        StrColWidth(0) = 50
        StrColWidth(1) = 250
        StrColWidth(2) = 0

        HelpQry = " select Distinct Product_Details_Id ,Product_Details_Description ,Active  from ELMEVEX_View_Product_Details where 1=1"
        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description"

        ' frmHelpmulti's PopulateControls is called with four arguments, without the trailing True
        ' that the frmHelp calls pass.
        Dim Frm As New frmHelpmulti
        If Frm.PopulateControls(1, "Product Help", 1, Trim(StrDefText)) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' ReDim takes an upper bound, not a count. With 3 rows, rowcnt is 2 and each array
                ' gets indexes 0 to 2, matching the loop.
                Dim rowcnt As Object = HelpDT.Rows.Count - 1
                ReDim ELMEVEX.Product_Details_Id(rowcnt)
                ReDim ELMEVEX.Product_Details_Description(rowcnt)
                ReDim ELMEVEX.Active(rowcnt)
                For i As Integer = 0 To rowcnt
                    ELMEVEX.Product_Details_Id(i) = Val(HelpDT.Rows(i).Item(0))
                    ELMEVEX.Product_Details_Description(i) = Trim(HelpDT.Rows(i).Item(1))
                    ELMEVEX.Active(i) = Trim(HelpDT.Rows(i).Item("Active"))
                Next
                ' Ret is set only after every row has been copied. An exception partway through
                ' leaves Ret unset even though the Catch below does not clear it.
                ELMEVEX.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ELMEVEX_ProductHelHelpMulti = ELMEVEX
    End Function
    ''' <summary>
    ''' Single-choice counterpart of the multi product lookup. It runs the same query but through
    ''' frmHelp, and returns only the first HelpDT row.
    ''' </summary>
    Public Function ELMEVEX_ProductHelHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_ProductHel
        Dim ELMEVEX As ELMEVEX_ProductHel
        StrColName = New Object(3) {}
        StrColCap = New Object(3) {}
        StrColWidth = New Object(3) {}
        StrColName(0) = "Product_Details_Id"
        StrColName(1) = "Product_Details_Description"
        StrColName(2) = "Active"
        StrColCap(0) = "Product_Details_Id"
        StrColCap(1) = "Product_Details_Description"
        StrColCap(2) = "Active"
        StrColWidth(0) = 0
        StrColWidth(1) = 360
        StrColWidth(2) = 0


        ' Identical SELECT to the multi version, so both lookups see the same product list and
        ' ordering for a given StrCond.
        HelpQry = " select Distinct Product_Details_Id ,Product_Details_Description ,Active  from ELMEVEX_View_Product_Details where 1=1"

        HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by Product_Details_Description"

        Dim Frm As New frmHelp
        If Frm.PopulateControls(1, "Product Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ELMEVEX.Ret = True
                ELMEVEX.Product_Details_Id = Val(HelpDT.Rows(0).Item(0))
                ELMEVEX.Product_Details_Description = Trim(HelpDT.Rows(0).Item(1))
                ELMEVEX.Active = Trim(HelpDT.Rows(0).Item("Active"))
            End If
        Catch ex As Exception
            ELMEVEX.Ret = False
            MsgBox(ex.ToString)
        End Try


        ELMEVEX_ProductHelHelp = ELMEVEX
    End Function

    #End Region
    #Region "Vat Help"

    ''' <summary>
    ''' Returns one VAT rate (Tax_Id and Tax_Percentage) from the first HelpDT row. It is the only
    ''' function here that passes 0 as PopulateControls' first argument.
    ''' </summary>
    Public Function VatTypeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As VatType

        Dim State As VatType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "Tax_Id"
        StrColName(1) = "Tax_Percentage"
        StrColCap(0) = "Tax_Id"
        StrColCap(1) = "Tax_Percentage"
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        ' Joins the tax and customer tables on LedgerId = Customer_Id and keeps only active rows
        ' with Tax_Type 'V' and Group_Id 11. Distinct removes the duplicates the join produces
        ' when several customers share one tax row.
        HelpQry = " select Distinct Tax_Id,Tax_Percentage from ELMEVEX_TAX_MST T,ELMEVEX_CUSTOMER_MST CM where 1=1 and LedgerId=Customer_Id and Group_Id =11 and T.Active='Y' AND Tax_Type='V'"
        Dim Frm As New frmHelp

        If Frm.PopulateControls(0, "VAT Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then

                ' Fields are read by column name, so they stay correct if the SELECT order
                ' changes, as long as the aliases remain.
                State.Ret = True
                State.Tax_Id = Val(HelpDT.Rows(0).Item("Tax_Id"))
                State.Tax_Percentage = Trim(HelpDT.Rows(0).Item("Tax_Percentage"))
            End If
        Catch ex As Exception
            State.Ret = False
            MsgBox(ex.ToString)
        End Try

        VatTypeHelp = State

    End Function

    #End Region

    #Region "Gst Help"

    ''' <summary>
    ''' Same shape as VatTypeHelp but over every row of the tax table, with no filters.
    ''' </summary>
    Public Function GstTypeHelp(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As GstType

        Dim State As GstType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}
        StrColName(0) = "Tax_Id"
        StrColName(1) = "Tax_Percentage"
        StrColCap(0) = "Tax_Id"
        StrColCap(1) = "Tax_Percentage"
        StrColWidth(0) = 0
        StrColWidth(1) = 150
        ' There is no WHERE and no ORDER BY, so the rows shown are all distinct
        ' Tax_Id/Tax_Percentage pairs in whatever order the server returns.
        HelpQry = " select Distinct Tax_Id,Tax_Percentage from ELMEVEX_TAX_MST"
        Dim Frm As New frmHelp

        If Frm.PopulateControls(1, "GST Help", 1, Trim(StrDefText), True) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then

                State.Ret = True
                State.Tax_Id = Val(HelpDT.Rows(0).Item("Tax_Id"))
                State.Tax_Percentage = Trim(HelpDT.Rows(0).Item("Tax_Percentage"))
            End If
        Catch ex As Exception
            State.Ret = False
            MsgBox(ex.ToString)
        End Try

        GstTypeHelp = State

    End Function

    #End Region
    #Region "serial_multi Help"

    ''' <summary>
    ''' Multi-select serial number lookup. It returns seven parallel arrays, one element per HelpDT
    ''' row, joining each header to its detail rows.
    ''' </summary>
    Public Function ELMEVEX_serial_multi(Optional ByVal StrDefText As String = "", Optional ByVal StrCond As String = "") As ELMEVEX_serial_multitype
        Dim ELMEVEX As ELMEVEX_serial_multitype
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

        ' Only SerialId (20) and SerialNo (350) get non-zero widths.
        StrColWidth(0) = 20
        StrColWidth(1) = 0
        StrColWidth(2) = 350
        StrColWidth(3) = 0
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        ' Style 103 in convert formats each date as dd/mm/yyyy text. SlDate and ExpDate therefore
        ' receive ten-character strings, not date values.
        HelpQry = " Select H.SerialId,D.ProductId,SerialNo,D.BranchId,D.Type,convert(varchar(10),SerialDate,103) as SerialDate,convert(varchar(10),ExpiryDate,103) as ExpiryDate from TblSerialNoHdr H,TblSerialNoDtl D where H.SerialId=D.SerialId  "
        HelpQry = HelpQry & StrCond
        ' When default text is given, it also becomes a prefix filter on SerialNo, with single
        ' quotes doubled. For example, AB'1 becomes "and SerialNo like 'AB''1%'".
        If StrDefText.Length > 0 Then
            HelpQry = HelpQry & " and SerialNo like '" & Replace(Trim(StrDefText), "'", "''") & "%' "
        End If


        Dim Frm As New frmHelpmulti
        If Frm.PopulateControls(2, "Serial Number Help", 1, Trim(StrDefText)) Then
            Frm.ShowDialog()
        End If
        Frm.Dispose()

        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Here rowcnt is an Integer. As above, it is the upper bound for ReDim, so n rows
                ' give arrays of n elements.
                Dim rowcnt As Integer = HelpDT.Rows.Count - 1
                ReDim ELMEVEX.SerialId(rowcnt)
                ReDim ELMEVEX.ProductId(rowcnt)
                ReDim ELMEVEX.SerialNo(rowcnt)
                ReDim ELMEVEX.BranchId(rowcnt)
                ReDim ELMEVEX.ExpDate(rowcnt)
                ReDim ELMEVEX.SlDate(rowcnt)
                ReDim ELMEVEX.[Type](rowcnt)
                ' Ret is set True before the copy loop, so the Catch below must reset it when a
                ' row fails.
                ELMEVEX.Ret = True
                For i As Integer = 0 To rowcnt
                    ELMEVEX.SerialId(i) = Val(HelpDT.Rows(i).Item("SerialId") & "")
                    ELMEVEX.ProductId(i) = Val(HelpDT.Rows(i).Item("ProductId") & "")
                    ELMEVEX.SerialNo(i) = Trim(HelpDT.Rows(i).Item("SerialNo") & "")
                    ELMEVEX.BranchId(i) = Val(HelpDT.Rows(i).Item("BranchId") & "")
                    ' The formatted text aliases SerialDate and ExpiryDate are stored in SlDate
                    ' and ExpDate respectively.
                    ELMEVEX.SlDate(i) = Trim(HelpDT.Rows(i).Item("SerialDate") & "")
                    ELMEVEX.ExpDate(i) = Trim(HelpDT.Rows(i).Item("ExpiryDate") & "")
                    ELMEVEX.[Type](i) = Trim(HelpDT.Rows(i).Item("Type") & "")
                Next
            End If
        Catch ex As Exception
            ' Arrays already sized and partly filled are returned as they are; only Ret signals
            ' that the copy did not finish.
            ELMEVEX.Ret = False
            MsgBox(ex.ToString)
        End Try


        ELMEVEX_serial_multi = ELMEVEX
    End Function
    #End Region
End Class
End Namespace
