' Lists the payment requests of the current company and branch that fall in a date range and are
' not yet approved, then approves the ticked ones one at a time. The Show button fills the Spread
' grid through GetRequests, which keeps each request's id in the CellTag of its number cell.
' Approve walks the rows, reads that tag back and calls the approval procedure for each ticked
' row, then calls GetRequests again so approved requests drop out of the list. The grid is the
' only state the two share, so Approve acts on whatever the last listing left in it.
Namespace ELMEVEX
''' <summary>
''' Payment request approval: lists the payment requests (FormPaymentRequest) of this company and branch dated
''' within the range that are not yet approved; the ticked ones are approved (Approve, ApproveDate, Approve_By of
''' their header) through USP_PaymentReqApproval.
''' </summary>
Public Class FormPaymentApproval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are 1-based. Row 0 and column 0 are Spread headers.
    ''' </summary>
    Const COLSel = 1
    Const COLReqNo = 2
    Const COLReqDate = 3
    Const COLLedger = 4
    Const COLAmount = 5

    Private Sub FormPaymentApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' COLAmount is the last column, so it also serves as the column count; captions go on
        ' header row 0, and Captions(i - 1) maps the 0-based array onto the 1-based columns.
        GrdDetails.MaxCols = COLAmount
        Dim Captions() As String = {"Select", "Request No", "Date", "Ledger", "Amount"}
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        ' The grid stays empty until Show is pressed.
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' The requests waiting for approval, oldest first, with the amount of all their bills; the request id is kept
    ''' in the number cell's CellTag.
    ''' </summary>
    Private Sub GetRequests()
        ' Only the date parts are compared, so the times held by the pickers make no difference.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' Rows are grouped per request: sum adds the amounts of all its detail lines, and min
        ' picks one ledger name when a request has several. The inner join leaves out detail lines
        ' whose ledger has no customer row, and isnull treats a request with no Approve value as
        ' unapproved. @ToDate is the day after the chosen end date and the filter uses <, so the
        ' whole end day counts: for 01/03 to 05/03 it is 06/03 00:00, and a request at 05/03 17:00
        ' is listed.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select PRH.PaymentReq_Id,PRH.PaymentReq_NO,convert(char(10),PRH.PaymentReq_Date,103) as PaymentReq_Date,min(CM.Customer_Name) as Customer_Name," &
            "sum(PRD.Req_Amount) as Amount from Elmevex_PaymentReq_Header as PRH inner join Elmevex_PaymentReq_Detail as PRD on PRD.PaymentReq_Id=PRH.PaymentReq_Id" &
            " inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=PRD.Ledger_Id where isnull(PRH.Approve,'N')<>'Y' and PRH.Company_Id=@Company_Id and PRH.Branch_Id=@Branch_Id" &
            " and PRH.PaymentReq_Date>=@FromDate and PRH.PaymentReq_Date<@ToDate group by PRH.PaymentReq_Id,PRH.PaymentReq_NO,PRH.PaymentReq_Date order by PRH.PaymentReq_Date,PRH.PaymentReq_NO", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is cleared before the empty check, so an empty result leaves no rows from an
        ' earlier search.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                ' Spread writes go to the cell chosen by Row and Col, so each Col change must come
                ' before the CellType, Text or CellTag set on that cell.
                GrdDetails.Row = i + 1
                GrdDetails.Col = COLSel : GrdDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
                ' Approve reads the request id back from this column's CellTag.
                GrdDetails.Col = COLReqNo : GrdDetails.Text = Trim(.Item("PaymentReq_NO").ToString) : GrdDetails.CellTag = Val(.Item("PaymentReq_Id").ToString)
                GrdDetails.Col = COLReqDate : GrdDetails.Text = Trim(.Item("PaymentReq_Date").ToString)
                GrdDetails.Col = COLLedger : GrdDetails.Text = Trim(.Item("Customer_Name").ToString)
                GrdDetails.Col = COLAmount : GrdDetails.Text = Format(Val(.Item("Amount").ToString), Gen_Roundoff_Format)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Approves the ticked requests today, by the user logged in, and lists the rest again.
    ''' </summary>
    Private Sub Approve()
        ' Counts the requests sent for approval.
        Dim Count As Integer = 0
        Dim objService As New WovenServ.WovenService
        Try
            For i As Integer = 1 To GrdDetails.MaxRows
                GrdDetails.Row = i : GrdDetails.Col = COLSel
                ' An unticked box reads as 0.
                If Val(GrdDetails.Value) = 0 Then Continue For
                ' CellTag belongs to the current cell, so Col has to move to the number column
                ' before the tag is read.
                GrdDetails.Col = COLReqNo
                objService.FillDatasetFromProcedure("USP_PaymentReqApproval", {
                    New WovenServ.SqlParameter With {.ParameterName = "@PaymentReq_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(GrdDetails.CellTag)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApproveDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(Today)},
                    New WovenServ.SqlParameter With {.ParameterName = "@Approve_By", .DbType = WovenServ.DbType.Int64, .Value = Val(gblUserId)}})
                Count += 1
            Next
        Catch ex As Exception
            ' An exception ends the loop: requests handled before it have already been sent, but
            ' no success message is shown and the grid is not reloaded.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' Zero means no box was ticked.
        If Count = 0 Then
            MsgBox("Please Select the Payment Request", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        GetRequests()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        GetRequests()
    End Sub

    Private Sub ButtonApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApprove.Click
        Approve()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
