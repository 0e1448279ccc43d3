' Lists a ledger's postings for a date range in a grid and prints them through the RDLC viewer.
' ProcName and LedgerCond are protected, so a derived form can point this screen at another
' procedure and narrow the ledger help. PrintReport takes the RDLC file and its source name from
' the form's Name and ProcName, so each such form needs its own matching report file. Show Report
' fills DsReport; Print reuses it and loads first only when it is Nothing.
Namespace ELMEVEX
''' <summary>
''' Ledger Report: the postings of one ledger (View_Acc_Ledger) between two dates after its opening balance, each with
''' its running balance, from USP_Ledger_Report; Print hands the same rows to the RDLC viewer. The Day Book and the
''' Account Book are this screen with their own procedure / ledger help (DayBookReport, AccountsBookReport).
''' </summary>
Public Class LedgerReport
    ''' <summary>
    ''' Sent to the service as the procedure to run, and also used in the data source name Name
    ''' &amp; "DS_" &amp; ProcName.
    ''' </summary>
    Protected ProcName As String = "USP_Ledger_Report"
    ''' <summary>The ledger help's extra condition (the account book: cash and bank ledgers only).</summary>
    Protected LedgerCond As String = ""
    ''' <summary>
    ''' Holds the last rows loaded, or Nothing. Init and an empty result reset it, so Print loads
    ''' again.
    ''' </summary>
    Dim DsReport As DataSet

    Private Sub Init()
        DateTimePickerFromDate.Value = CDate(gDate)
        DateTimePickerToDate.Value = CDate(gDate)
        TextBoxLedger.Text = ""
        TextBoxLedger.Tag = ""
        GrdDtls.DataSource = Nothing
        DsReport = Nothing
    End Sub

    Private Sub Ledger_Help()
        Dim Clsobj As New clsGblSearch
        Dim Help As New clsGblSearch.ELMEVEX_CustomerType
        Try
            ' The help lists active ledgers of the logged-in company or ledgers marked common.
            ' LedgerCond is appended as it stands, so it must begin with " and".
            Help = Clsobj.LedgerHelp(Trim(TextBoxLedger.Text), " and tc.Active = 'Y' and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)" & LedgerCond)
            ' A cancelled help leaves the box and its id unchanged.
            If Help.Ret = True Then
                TextBoxLedger.Text = Trim(Help.Customer_Name)
                TextBoxLedger.Tag = Val(Help.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>Fills the grid from ProcName for the ledger, dates and company; no rows shows "Records Not Found".</summary>
    Private Sub LoadReport()
        Try
            ' The dates go with their time removed. The company is always the logged-in one, since
            ' this screen has no company box.
            Dim Params() As WovenServ.SqlParameter = {
                New WovenServ.SqlParameter With {.ParameterName = "@LedgerId", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxLedger.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date},
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)}}
            ' An exception here leaves DsReport and the grid holding the previous result.
            DsReport = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(ProcName, Params).OuterXml, "")
            If DsReport Is Nothing OrElse DsReport.Tables.Count = 0 OrElse DsReport.Tables(0).Rows.Count = 0 Then
                DsReport = Nothing
                GrdDtls.DataSource = Nothing
                MsgBox("Records Not Found")
                Exit Sub
            End If
            GrdDtls.DataSource = DsReport.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Hands the rows shown to the RDLC viewer with the company and the heading.</summary>
    Private Sub PrintReport()
        Try
            Dim frmRDLCReport As New frmRDLCReportViewer
            frmRDLCReport.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\" & Name & ".rdlc"
            Dim listParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            listParam.Add(Param("CompanyName", Trim(gblCompDet.Company)))
            ' With caption "Ledger Report" and ledger "Cash", the heading reads "Ledger Report
            ' Cash Between", followed by the two dates as the pickers show them.
            listParam.Add(Param("ReportHeading", Trim(Text & " " & TextBoxLedger.Text) & " Between " & DateTimePickerFromDate.Text & " and " & DateTimePickerToDate.Text))
            frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(Name & "DS_" & ProcName, DsReport.Tables(0)))
            frmRDLCReport.ReportViewer1.LocalReport.SetParameters(listParam)
            frmRDLCReport.ShowInTaskbar = True
            frmRDLCReport.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmRDLCReport.ReportViewer1.RefreshReport()
            frmRDLCReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function Param(ByVal ParamName As String, ByVal Value As String) As Microsoft.Reporting.WinForms.ReportParameter
        Param = New Microsoft.Reporting.WinForms.ReportParameter With {.Name = ParamName}
        Param.Values.Add(Value)
    End Function

    Private Sub LedgerReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click
        ' A hidden ledger box skips the check. LoadReport then sends Val of its Tag, which is 0
        ' after Init.
        If TextBoxLedger.Visible AndAlso Val(TextBoxLedger.Tag) = 0 Then
            MsgBox("Please Select Ledger", MsgBoxStyle.Information, Me.Text)
            TextBoxLedger.Focus()
        Else
            LoadReport()
        End If
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' If the load finds no rows or fails, DsReport stays Nothing and nothing prints.
        If DsReport Is Nothing Then ButtonShowReport.PerformClick()
        If DsReport IsNot Nothing Then PrintReport()
    End Sub

    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxLedger_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxLedger.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then Call Ledger_Help()
    End Sub

    ''' <summary>An emptied box drops its ledger id.</summary>
    Private Sub TextBoxLedger_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBoxLedger.KeyUp
        ' With the id cleared, Show Report asks for a ledger again while the box is visible.
        If Trim(TextBoxLedger.Text) = "" Then TextBoxLedger.Tag = ""
    End Sub

    Private Sub LabelLedger_Click(sender As Object, e As EventArgs) Handles LabelLedger.Click
        Call Ledger_Help()
    End Sub

    Private Sub LedgerReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        modCommon.Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub LedgerReport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes through Me.Close, which raises FormClosing like any other close.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
