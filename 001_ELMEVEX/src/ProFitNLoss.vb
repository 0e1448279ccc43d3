' Runs one of three accounts statements for the logged-in company over a date range and opens it
' in the report viewer. Init seeds both dates with the working date, puts the company name and id
' in TextBoxCompany, and turns the form's Tag into the caption. ButtonShowReport_Click checks the
' dates and maps the Tag to a stored procedure and an RDLC file. Statement_Report runs the
' procedure through the web service, converts the XML it returns into a DataSet, and binds the
' first table together with three heading parameters to a new viewer window. Statement_Report
' reads the company id from TextBoxCompany.Tag, so Init must have run first.
Imports System.Xml
Namespace ELMEVEX
''' <summary>
''' Accounts statement over a date range of the company's postings, opened in the RDLC viewer; the mode is the
''' Tag: "Profit Loss Report" (USP_ProfitNLoss), "Cash Flow Report" (USP_CashFlow), "Fund Flow Report" (USP_FundFlow).
''' </summary>
Public Class ProFitNLoss

    Private Sub Init()
        ' Both dates start at the working date gDate, giving a one-day range until the user
        ' changes them.
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The company id is kept in the Tag; Statement_Report passes it as @Company_Id.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        ' The Tag "Cash Flow Report" becomes the caption "Cash Flow". LabelCaption also starts the
        ' report heading.
        LabelCaption.Text = Replace(CStr(Me.Tag), " Report", "")
        Me.Text = LabelCaption.Text
    End Sub

    Private Sub ProFitNLoss_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Equal dates are accepted; only a From date later than the To date is refused.
        If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
            MessageBox.Show("From Date Should not be greater than To Date", Me.Text, MessageBoxButtons.OK)
            DateTimePickerFromDate.Focus()
            Exit Sub
        End If
        ' A Tag matching none of the three cases does nothing when Show is pressed.
        Select Case Me.Tag
            Case Is = "Profit Loss Report"
                Call Statement_Report("USP_ProfitNLoss", "ProfitNLossReport.rdlc")
            Case Is = "Cash Flow Report"
                Call Statement_Report("USP_CashFlow", "CashFlowReport.rdlc")
            Case Is = "Fund Flow Report"
                Call Statement_Report("USP_FundFlow", "FundFlowReport.rdlc")
        End Select
    End Sub

    ''' <summary>
    ''' Fetches the statement rows of the company between the two dates from ProcName and shows them in the viewer.
    ''' </summary>
    Private Sub Statement_Report(ByVal ProcName As String, ByVal RdlcName As String)
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim DsReport As DataSet
        Try
            Dim Names() As String = {"@Company_Id", "@FromDate", "@ToDate"}
            ' The company id is passed as a number. The two dates go through DtToYMD and are sent
            ' as strings, not as DateTime values.
            Dim Values() As Object = {Val(TextBoxCompany.Tag), DtToYMD(DateTimePickerFromDate.Value), DtToYMD(DateTimePickerToDate.Value)}
            Dim paramarr(2) As ELMEVEX.WovenServ.SqlParameter
            For i As Integer = 0 To 2
                paramarr(i) = New ELMEVEX.WovenServ.SqlParameter
                paramarr(i).ParameterName = Names(i)
                ' Parameter 0 is the company id (Int64), and the other two are String.
                paramarr(i).DbType = IIf(i = 0, ELMEVEX.WovenServ.DbType.Int64, ELMEVEX.WovenServ.DbType.String)
                paramarr(i).Value = Values(i)
            Next
            ' The service returns XML; GetDataSet converts its OuterXml into a DataSet.
            DsReport = GetDataSet(ObjService.FillDatasetFromProcedure(ProcName, paramarr).OuterXml, "")
            ' A missing dataset, no table, or an empty first table stops here without opening a
            ' viewer.
            If DsReport Is Nothing OrElse DsReport.Tables.Count = 0 OrElse DsReport.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            ' The RDLC file is loaded from the RDLC folder under the application's start-up
            ' folder.
            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\" & RdlcName
            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            Dim RNames() As String = {"CompanyName", "CompanyAddress", "ReportHeading"}
            ' The address parts are joined as "Addr1,Addr2,City - Pincode". A blank part still
            ' leaves its comma, e.g. "12 Main St,,Chennai - 600001".
            Dim RValues() As String = {Trim(TextBoxCompany.Text), Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.City) & " - " & Trim(gblCompDet.Pincode), _
                LabelCaption.Text & " Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & Trim(DateTimePickerToDate.Text)}
            For i As Integer = 0 To 2
                Dim RParam As New Microsoft.Reporting.WinForms.ReportParameter
                RParam.Name = RNames(i)
                RParam.Values.Add(RValues(i))
                LocalReportParameters.Add(RParam)
            Next
            ' The data source name is "ProFitNLossDS_" plus the procedure name, e.g.
            ' "ProFitNLossDS_USP_CashFlow"; it has to match the dataset name inside the matching
            ' RDLC.
            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ProFitNLossDS_" & ProcName, DsReport.Tables(0)))
            ' SetParameters throws if the RDLC lacks any of the three names; the Catch below shows
            ' that message.
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)
            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            ' The viewer opens non-modally, so each Show press opens another window.
            RdlcReportForm.Show()
        Catch ex As Exception
            ' Errors from the service call, the XML conversion, and the report setup all end here
            ' as a plain message.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
End Namespace
