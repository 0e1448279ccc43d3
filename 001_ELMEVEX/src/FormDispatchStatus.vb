' A report form that fetches, for the current company, the dispatch status rows dated within a
' range and binds the first returned table to a grid. A status can narrow the result. Init sets
' both dates to gDate and the status to its first entry, which sends no status filter; Load and
' Cancel both call it.
Namespace ELMEVEX
''' <summary>
''' Dispatch Status (Reports menu, Menudis): each delivery note of the dispatches dated in a range, Pending until a
''' delivery notification reports it Delivered, through USP_Dispatch_Status_Report.
''' </summary>
Partial Public Class FormDispatchStatus
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FormDispatchStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Init()
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        ComboBoxStatus.SelectedIndex = 0
        GridDtls.DataSource = Nothing
    End Sub

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            GridDtls.DataSource = Nothing
            ' Only the date parts are compared, so a range from and to the same day is accepted.
            If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
                MsgBox("From date should not be greater than To date", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Dim Params() As WovenServ.SqlParameter = {
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = CLng(Val(gblCompId))},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")},
                New WovenServ.SqlParameter With {.ParameterName = "@Status", .DbType = WovenServ.DbType.String, .Value = IIf(ComboBoxStatus.SelectedIndex = 0, "", ComboBoxStatus.Text)}}
            ' The service returns the result as XML, which GetDataSet turns back into a DataSet.
            Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Dispatch_Status_Report", Params).OuterXml, "")
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' The grid shows whatever columns the procedure returns, in its order.
            GridDtls.DataSource = ds.Tables(0)
        Catch ex As Exception
            ' Any failure is shown as a message, and the grid stays empty because it was cleared
            ' at the start.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

End Class
End Namespace
