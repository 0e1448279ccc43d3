' Runs a stored-procedure report for one company over a date range and shows it in a new report
' viewer window. Init defaults the company to the login's company and the range to the current
' month. The company text can be replaced by a search, whose id is put in the box's Tag, and
' HSNSummary_Print reads that Tag as the company id. The procedure's first table feeds the
' report's data source, and the company name and date range go in as report parameters.
Namespace ELMEVEX
''' <summary>
''' HSN/SAC summary: the sales of a company in a date range summed per HSN/SAC code, type of supply and unit
''' (USP_HSNSACSummaryReport, HSNSACSummaryReportDS), shown in the report viewer.
''' </summary>
Public Class FormHSNImportReport

    Private Sub Init()
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        ' The default range runs from the first of the current month to today.
        DTPFrom.Value = New Date(Today.Year, Today.Month, 1)
        DTPTo.Value = Today
        txtCompany.Focus()
    End Sub

    Private Sub HSNSummary_Print()
        Try
            Dim Names() As String = {"@Company_Id", "@FromDate", "@ToDate"}
            ' The company id is taken from the Tag, not the text, and the dates go as yyyy-MM-dd
            ' strings.
            Dim Values() As Object = {Val(txtCompany.Tag), Format(DTPFrom.Value, "yyyy-MM-dd"), Format(DTPTo.Value, "yyyy-MM-dd")}
            Dim pSqlParam(2) As WovenServ.SqlParameter
            For i As Integer = 0 To 2
                pSqlParam(i) = New WovenServ.SqlParameter
                pSqlParam(i).ParameterName = Names(i)
                ' Only the first parameter, the company id, is Int64; both dates go as String.
                pSqlParam(i).DbType = IIf(i = 0, WovenServ.DbType.Int64, WovenServ.DbType.String)
                pSqlParam(i).Value = Values(i)
            Next
            Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_HSNSACSummaryReport", pSqlParam).OuterXml, "")
            ' With no rows the message is shown and no viewer window is opened.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Records Not Found", Me.Text, MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Each run opens its own viewer with Show, which does not block, so this form stays
            ' usable.
            Dim f As New frmRDLCReportViewer
            ' The report file is read from the RDLC folder under the application's start-up
            ' folder.
            f.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\HSNSACSummaryReport.rdlc"
            Dim ReportParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            For Each p() As String In {New String() {"CompanyName", Trim(txtCompany.Text)},
                                       New String() {"Date", Format(DTPFrom.Value, "dd/MM/yyyy") & " - " & Format(DTPTo.Value, "dd/MM/yyyy")}}
                Dim ReportParam As New Microsoft.Reporting.WinForms.ReportParameter
                ReportParam.Name = p(0)
                ReportParam.Values.Add(p(1))
                ReportParams.Add(ReportParam)
            Next
            ' This data source name must match the data set name that the report file expects, or
            ' the report gets no rows.
            f.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("HSNSACSummaryReportDS_USP_HSNSACSummaryReport", ds.Tables(0)))
            ' The parameters are set before RefreshReport, so the first render already shows them.
            f.ReportViewer1.LocalReport.SetParameters(ReportParams)
            f.ReportViewer1.RefreshReport()
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormHSNImportReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the text is checked here, because KeyUp clears the Tag whenever the box is emptied.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        HSNSummary_Print()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the label opens the same search as F2, by calling the key handler with a built
        ' F2 event.
        txtCompany_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The search lists only active companies, and the name and id are replaced only when
            ' one is picked.
            Dim RtnVal As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(txtCompany.Text), " and Active = 'Y'")
            If RtnVal.Ret Then
                txtCompany.Text = Trim(RtnVal.Company_Name)
                txtCompany.Tag = Val(RtnVal.Company_Id)
            End If
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the name also empties the Tag, so Val of the Tag then gives 0.
        If Trim(txtCompany.Text) = "" Then txtCompany.Tag = ""
    End Sub

    Private Sub FormHSNImportReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
