' Fills a two-column grid with the company's CRM counts for a date range. On load the grid gets
' its header row and the dates are set from the 1st of the current month to today. ShowDashboard
' then runs at once, and the Show button runs it again for the dates the user picks. ShowDashboard
' sends the company id and the two dates to the procedure and writes each returned row's
' Particulars and Total into the grid below the header.
Namespace ELMEVEX
''' <summary>
''' CRM > CRM Dashboard (Tag "CRM Dashboard"): how many cold calls, enquiries, CRM quotations (all and confirmed) and
''' schedules the company has dated in the range (USP_CRM_DASHBOARD); it opens on the current month.
''' </summary>
Public Class CRMDashboard

    Private Const COLParticulars = 1
    Private Const COLTotal = 2

    Private Sub CRMDashboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridDashboard.MaxCols = COLTotal
        GridDashboard.SetText(COLParticulars, 0, "Particulars")
        GridDashboard.SetText(COLTotal, 0, "Total")
        ' On the 17th of a month, for example, the range runs from the 1st of that month to the
        ' 17th.
        DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
        DateTimePickerToDate.Value = Today
        ShowDashboard()
    End Sub

    Private Sub ShowDashboard()
        Dim ws As New WovenServ.WovenService
        ' Only the date parts are compared, so a range of a single day is allowed.
        If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
            MsgBox("From date should not be greater than To date", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim prmST() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@CompanyId", .DbType = WovenServ.DbType.Int64, .Value = gblCompDet.CompanyId},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date}}
        Try
            ' The grid is emptied before the call, so a failed or empty result leaves none of the
            ' previous run's rows.
            GridDashboard.MaxRows = 0
            Dim ds As DataSet = GetDataSet(ws.FillDatasetFromProcedure("USP_CRM_DASHBOARD", prmST).OuterXml, "")
            ' Only the Particulars column is checked; a result without it counts as no records.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse Not ds.Tables(0).Columns.Contains("Particulars") Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            GridDashboard.MaxRows = ds.Tables(0).Rows.Count
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' Table row i goes to grid row i + 1 because row 0 holds the headers.
                GridDashboard.SetText(COLParticulars, i + 1, Trim(ds.Tables(0).Rows(i).Item("Particulars")))
                GridDashboard.SetText(COLTotal, i + 1, Trim(ds.Tables(0).Rows(i).Item("Total")))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ButtonShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShow.Click
        ShowDashboard()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Only a Yes answer to the shared close message closes the form.
        If (MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
End Namespace
