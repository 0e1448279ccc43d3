' Lists the unapproved quotations of the login company and branch for a date range in a Spread
' grid, and approves the ticked ones. Load sets up the six headed columns and leaves the grid
' empty. Show fills it through GetQuotations, which puts a checkbox in each row and hides the
' quotation id in the number cell's CellTag. Approve walks the rows and calls the approval
' procedure once for each ticked row, using that hidden id, today's date and the login user. It
' then calls GetQuotations again with the same pickers, so both methods depend on the grid layout
' the constants define.
Namespace ELMEVEX
''' <summary>
''' Quotation approval: lists the quotations of this company and branch dated within the range that
''' are not yet approved; the ticked ones are approved (Approve, ApproveDate, Approve_By of their
''' header) through USP_QuotationApproval.
''' </summary>
Public Class FormQuotationApproval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are 1-based. Row 0 and column 0 are Spread headers.
    ''' </summary>
    Const COLSel = 1
    Const COLQuotationNo = 2
    Const COLQuotationDate = 3
    Const COLCustomer = 4
    Const COLSalesMan = 5
    Const COLNetAmount = 6

    ''' <summary>
    ''' Sets the grid to exactly the six columns the constants name and writes their headings into
    ''' header row 0. Captions(i - 1) maps each 1-based column to the 0-based array, so a new column
    ''' needs both a constant and a caption in the same position.
    ''' </summary>
    Private Sub FormQuotationApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GrdDetails.MaxCols = COLNetAmount
        Dim Captions() As String = {"Select", "Quotation No", "Date", "Customer", "Sales Man", "Net Amount"}
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        ' Both pickers start on today, so the first Show lists only today's quotations; MaxRows 0
        ' keeps the grid empty until then.
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' The quotations waiting for approval, oldest first; the quotation id is kept in the number
    ''' cell's CellTag.
    ''' </summary>
    Private Sub GetQuotations()
        ' Only the date parts are compared, so equal From and To dates pass and list a single day.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' The To date is moved one day on and compared with <, so the whole last day is included
        ' whatever time is stored. With From and To both on the 5th, @FromDate is the 5th at
        ' midnight and @ToDate the 6th at midnight. A null Approve counts as not approved, and
        ' style 103 turns the date into dd/mm/yyyy text for the grid.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select QH.Quotation_Id,QH.Quotation_No,convert(char(10),QH.Quotation_Date,103) as Quotation_Date,CM.Customer_Name," &
            "isnull(UM.User_Name,'') as User_Name,QH.NetAmount from ELMEVEX_Quotation_Header as QH inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=QH.Customer_Id" &
            " left outer join ELMEVEX_USER_MST as UM on UM.User_Id=QH.SalesMan_Id where isnull(QH.Approve,'N')<>'Y' and QH.Company_Id=@Company_Id and QH.Branch_Id=@Branch_Id" &
            " and QH.Quotation_Date>=@FromDate and QH.Quotation_Date<@ToDate order by QH.Quotation_Date,QH.Quotation_No", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is emptied before the check, so an empty search leaves no rows from the
        ' previous one that could still be ticked and approved.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Rows must exist before Row and Col can address them; grid row i + 1 holds table row i.
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                GrdDetails.Row = i + 1
                ' Approve reads this checkbox back through Value, where 0 means unticked.
                GrdDetails.Col = COLSel : GrdDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
                ' The id rides on the number cell rather than on a visible column, so Approve has
                ' to switch to COLQuotationNo to read it; Val turns a missing id into 0.
                GrdDetails.Col = COLQuotationNo : GrdDetails.Text = Trim(.Item("Quotation_No").ToString) : GrdDetails.CellTag = Val(.Item("Quotation_Id").ToString)
                GrdDetails.Col = COLQuotationDate : GrdDetails.Text = Trim(.Item("Quotation_Date").ToString)
                GrdDetails.Col = COLCustomer : GrdDetails.Text = Trim(.Item("Customer_Name").ToString)
                GrdDetails.Col = COLSalesMan : GrdDetails.Text = Trim(.Item("User_Name").ToString)
                ' Val makes a null or non-numeric amount 0 before it is formatted with the global
                ' rounding format.
                GrdDetails.Col = COLNetAmount : GrdDetails.Text = Format(Val(.Item("NetAmount").ToString), Gen_Roundoff_Format)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Approves the ticked quotations today, by the user logged in, and lists the rest again.
    ''' </summary>
    Private Sub Approve()
        ' Counts the procedure calls made, so an untouched or empty grid ends in the select
        ' message instead of a save.
        Dim Count As Integer = 0
        Dim objService As New WovenServ.WovenService
        Try
            For i As Integer = 1 To GrdDetails.MaxRows
                GrdDetails.Row = i : GrdDetails.Col = COLSel
                ' An unticked checkbox reads 0 and is skipped.
                If Val(GrdDetails.Value) = 0 Then Continue For
                GrdDetails.Col = COLQuotationNo
                ' Row is still i, so switching Col is enough to read that row's stored id. The
                ' dataset the procedure returns is not used, and the date is sent as text built by
                ' DtToYMD rather than as a DateTime.
                objService.FillDatasetFromProcedure("USP_QuotationApproval", {
                    New WovenServ.SqlParameter With {.ParameterName = "@Quotation_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(GrdDetails.CellTag)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApproveDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(Today)},
                    New WovenServ.SqlParameter With {.ParameterName = "@Approve_By", .DbType = WovenServ.DbType.Int64, .Value = Val(gblUserId)}})
                Count += 1
            Next
        Catch ex As Exception
            ' The first exception ends the loop. Rows already sent stay sent, the rest are not
            ' tried, and the grid is not reloaded, so its ticks remain as they were.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If Count = 0 Then
            MsgBox("Please Select the Quotation", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading with the same range drops the quotations the procedure has marked approved,
        ' because the query skips Approve = 'Y'.
        GetQuotations()
    End Sub

    ''' <summary>
    ''' Reads the pickers afresh on each click; Approve reloads with whatever range they hold at
    ''' that moment.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        GetQuotations()
    End Sub

    Private Sub ButtonApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApprove.Click
        Approve()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
