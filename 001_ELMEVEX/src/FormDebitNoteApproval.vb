' Lists unapproved records of ELMEVEX_MaterialReturn_Header for the session's company and branch
' within a date range, with the supplier name from the customer master, and approves the ticked
' ones. GetNotes fills a grid with a checkbox per row and keeps each Return_Id in the CellTag of
' the number cell. Approve walks that grid, calls USP_DebitNoteApproval once per ticked row and
' then calls GetNotes again, so approved rows drop out. Column captions are set once on Load.
Namespace ELMEVEX
''' <summary>
''' Debit note approval: lists the debit notes (goods returned to a supplier, FormMaterialReturn) of this company and
''' branch dated within the range that are not yet approved; the ticked ones are approved (Approve, ApproveDate,
''' Approve_By of their header, as clsGblSearch's debit note help reads them) through USP_DebitNoteApproval.
''' </summary>
Public Class FormDebitNoteApproval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are 1-based. Row 0 and column 0 are Spread headers.
    ''' </summary>
    Const COLSel = 1
    Const COLNoteNo = 2
    Const COLNoteDate = 3
    Const COLParty = 4
    Const COLNetAmount = 5

    Private Sub FormDebitNoteApproval_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GrdDetails.MaxCols = COLNetAmount
        Dim Captions() As String = {"Select", "Debit Note No", "Date", "Supplier", "Net Amount"}
        ' The captions array is 0-based while the columns are 1-based, hence i - 1.
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>
    ''' The debit notes waiting for approval, oldest first; the note id is kept in the number cell's CellTag.
    ''' </summary>
    Private Sub GetNotes()
        ' Equal dates are allowed; only a To date earlier than the From date is refused.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' A null Approve counts as not approved. The upper bound is the day after To, so "< 11th
        ' 00:00" takes in every time on the 10th.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select H.Return_Id,H.Mr_No,convert(char(10),H.Mr_Date,103) as Mr_Date,CM.Customer_Name,H.Net_Amount" &
            " from ELMEVEX_MaterialReturn_Header as H inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=H.Supp_Id where isnull(H.Approve,'N')<>'Y' and H.Company_Id=@Company_Id and H.Branch_Id=@Branch_Id" &
            " and H.Mr_Date>=@FromDate and H.Mr_Date<@ToDate order by H.Mr_Date,H.Mr_No", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is cleared before the empty check, so stale rows vanish even when nothing is
        ' found.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                ' Grid rows are 1-based, so data row i goes to grid row i + 1.
                GrdDetails.Row = i + 1
                ' The checkbox Value reads 0 when unticked; Approve skips those rows.
                GrdDetails.Col = COLSel : GrdDetails.CellType = FPSpreadADO.CellTypeConstants.CellTypeCheckBox
                GrdDetails.Col = COLNoteNo : GrdDetails.Text = Trim(.Item("Mr_No").ToString) : GrdDetails.CellTag = Val(.Item("Return_Id").ToString)
                GrdDetails.Col = COLNoteDate : GrdDetails.Text = Trim(.Item("Mr_Date").ToString)
                GrdDetails.Col = COLParty : GrdDetails.Text = Trim(.Item("Customer_Name").ToString)
                GrdDetails.Col = COLNetAmount : GrdDetails.Text = Format(Val(.Item("Net_Amount").ToString), Gen_Roundoff_Format)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Approves the ticked debit notes today, by the user logged in, and lists the rest again.
    ''' </summary>
    Private Sub Approve()
        Dim Count As Integer = 0
        Dim objService As New WovenServ.WovenService
        Try
            ' Each ticked row is a separate call. If one call throws, the message is shown and the
            ' grid is not reloaded, and the calls made before it have already been sent.
            For i As Integer = 1 To GrdDetails.MaxRows
                GrdDetails.Row = i : GrdDetails.Col = COLSel
                If Val(GrdDetails.Value) = 0 Then Continue For
                GrdDetails.Col = COLNoteNo
                ' The returned DataSet is not read. The date goes as DtToYMD text, and the user is
                ' the session's.
                objService.FillDatasetFromProcedure("USP_DebitNoteApproval", {
                    New WovenServ.SqlParameter With {.ParameterName = "@Return_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(GrdDetails.CellTag)},
                    New WovenServ.SqlParameter With {.ParameterName = "@ApproveDate", .DbType = WovenServ.DbType.String, .Value = DtToYMD(Today)},
                    New WovenServ.SqlParameter With {.ParameterName = "@Approve_By", .DbType = WovenServ.DbType.Int64, .Value = Val(gblUserId)}})
                Count += 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A count of 0 means no row was ticked, so nothing was sent.
        If Count = 0 Then
            MsgBox("Please Select the Debit Note", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Reloading lists only the records that are still unapproved.
        GetNotes()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        GetNotes()
    End Sub

    Private Sub ButtonApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApprove.Click
        Approve()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
