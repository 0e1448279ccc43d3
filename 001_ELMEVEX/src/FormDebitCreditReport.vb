' Lists debit and credit notes for a chosen company, date range, party and note type, shown either
' in the grid or in a report viewer. The two buttons share one path through GetNotes, so both get
' the same checks, the same single call to the stored procedure and the same empty-result message.
' Ids are never typed: the company and party ids live in their text boxes' Tag and are set only by
' the F2/Enter lookups. Init restores the defaults on load and on Cancel.
Namespace ELMEVEX
''' <summary>
''' Credit &amp; Debit Report (Tag "Debit/CreditReport"): the credit notes (amounts against sales bills, goods returned by
''' customers) and debit notes (amounts against purchase bills, goods returned to suppliers) of a company dated in a
''' range, of one party or all, through USP_DebitCredit_Report. Load fills the grid; Print hands the rows to the viewer.
''' </summary>
Partial Public Class FormDebitCreditReport
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FormDebitCreditReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Init()
        ' Both pickers start at gDate, so the first range covers a single day.
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        ComboBoxType.SelectedIndex = 0
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' GetNotes refuses to run while Val of this Tag is 0.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxParty.Text = ""
        ' An empty party Tag reads as 0 through Val, so @LedgerId is then sent as 0.
        TextBoxParty.Tag = ""
        GridDtls.DataSource = Nothing
    End Sub

    Private Shared Function Param(ByVal Name As String, ByVal Value As Object) As WovenServ.SqlParameter
        ' Every parameter is declared as String, including the numeric company and ledger ids; the
        ' value is passed as given.
        Return New WovenServ.SqlParameter With {.ParameterName = Name, .DbType = WovenServ.DbType.String, .Value = Value}
    End Function

    ''' <summary>The notes the filters name; Nothing, after its message, when a filter is wrong or no note is found.</summary>
    Private Function GetNotes() As DataTable
        ' The checks run in order and stop at the first failure, so only one message is shown per
        ' attempt.
        If Val(TextBoxCompany.Tag) = 0 Then
            MsgBox("Please select the company", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        ElseIf DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
            MsgBox("From date should not be greater than To date", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        End If
        ' Dates go to the procedure as yyyy-MM-dd text. Only the first character of the chosen
        ' type's text is sent, so the combo items must differ in their first letter.
        Dim Params() As WovenServ.SqlParameter = {Param("@Company_Id", Val(TextBoxCompany.Tag)), Param("@FromDate", Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")),
            Param("@ToDate", Format(DateTimePickerToDate.Value, "yyyy-MM-dd")), Param("@LedgerId", Val(TextBoxParty.Tag)), Param("@Type", Microsoft.VisualBasic.Left(ComboBoxType.Text, 1))}
        ' The service returns an XML document; its OuterXml is turned back into a DataSet by
        ' GetDataSet.
        Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_DebitCredit_Report", Params).OuterXml, "")
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
            ' The grid is emptied only when no rows come back; a failed check above leaves the
            ' previous rows in place.
            GridDtls.DataSource = Nothing
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        End If
        Return ds.Tables(0)
    End Function

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            Dim Notes = GetNotes()
            ' Nothing means a message has already been shown, so the grid is left as GetNotes left
            ' it.
            If Notes IsNot Nothing Then GridDtls.DataSource = Notes
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Try
            Dim Notes = GetNotes()
            If Notes Is Nothing Then Exit Sub
            Dim frmRDLCReport As New frmRDLCReportViewer
            ' The report definition is read from the RDLC folder under the program's startup
            ' folder.
            frmRDLCReport.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\DebitCreditReport.rdlc"
            Dim Parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' The dates passed to the report are the pickers' display Text, so they follow the
            ' pickers' format, unlike the yyyy-MM-dd text sent to the procedure.
            For Each P In {({"CompanyName", Trim(TextBoxCompany.Text)}), ({"FromDate", DateTimePickerFromDate.Text}), ({"ToDate", DateTimePickerToDate.Text})}
                Dim RP As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = P(0)}
                RP.Values.Add(P(1))
                Parameters.Add(RP)
            Next
            frmRDLCReport.ReportViewer1.LocalReport.SetParameters(Parameters)
            ' The data source name must match the dataset name inside DebitCreditReport.rdlc, or
            ' the report finds no data.
            frmRDLCReport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("DebitCreditDS_USP_DebitCredit_Report", Notes))
            frmRDLCReport.ReportViewer1.RefreshReport()
            ' The viewer is shown modelessly, so several reports can be open side by side.
            frmRDLCReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The company help lists only active companies; when it returns with Ret false, the
            ' text and Tag stay unchanged.
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub TextBoxParty_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxParty.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The ledger help is limited to active ledgers; a cancelled help keeps the previous
            ' party.
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxParty.Text), " and tc.Active = 'Y'")
            If Help.Ret = True Then TextBoxParty.Text = Trim(Help.Customer_Name) : TextBoxParty.Tag = Val(Help.Customer_Id)
        End If
    End Sub

    Private Sub TextBoxParty_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxParty.KeyUp
        ' Emptying the text drops the stored id, so a cleared party no longer filters by the old
        ' ledger. Typing a name alone never sets the Tag.
        If Len(TextBoxParty.Text) = 0 Then TextBoxParty.Tag = ""
    End Sub

End Class
End Namespace
