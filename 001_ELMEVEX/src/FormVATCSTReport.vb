' Register_Print is Shared and takes the calling form, so the purchase and sales register forms
' reuse it with their own report type. The caller's caption becomes both the report's name
' parameter and the title of every message. This form picks the report type from the Tag its
' opener set, and otherwise holds only the company and the date range. The company starts as the
' login company and can be changed through the company help, which sets the id in txtCompany.Tag
' that the report receives.
Namespace ELMEVEX
''' <summary>
''' GST (VAT / CST) register: the purchase and sales bills of a company in a date range, one row per bill with its tax
''' by rate (USP_VATCST_Register_RdlcReport, VATCSTRegisterReportDS). Opened with Tag "JV_VATExpenseReport" it lists
''' the journal vouchers that post tax to a tax ledger (the GST expense report).
''' </summary>
Public Class FormVATCSTReport

    Private Sub Init()
        txtCompany.Text = Trim(gblCompDet.Company)
        ' The Tag holds the company id passed to the report; KeyUp clears it when the box is
        ' emptied.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        ' The From date defaults to the first day of the current month.
        DTPFrom.Value = New Date(Today.Year, Today.Month, 1)
        DTPTo.Value = Today
        txtCompany.Focus()
    End Sub

    ''' <summary>
    ''' Runs USP_VATCST_Register_RdlcReport for ReportType ("VAT / CST Register", "Purchase", "Sales" or
    ''' "JV_VATExpenseReport") and shows its rows in the report viewer; "Records Not Found" when there are none.
    ''' </summary>
    Friend Shared Sub Register_Print(ByVal Frm As Form, ByVal ReportType As String, ByVal CompanyId As Long, ByVal CompanyName As String, ByVal FromDate As Date, ByVal ToDate As Date)
        Try
            Dim Names() As String = {"@Company_Id", "@FromDate", "@ToDate", "@ReportType"}
            ' The company goes as a number, the dates as yyyy-MM-dd text and the report type as
            ' given, in the same order as Names.
            Dim Values() As Object = {CompanyId, Format(FromDate, "yyyy-MM-dd"), Format(ToDate, "yyyy-MM-dd"), ReportType}
            Dim pSqlParam(3) As WovenServ.SqlParameter
            For i As Integer = 0 To 3
                pSqlParam(i) = New WovenServ.SqlParameter
                pSqlParam(i).ParameterName = Names(i)
                ' Only the first parameter, the company id, is typed Int64; the other three are
                ' strings.
                pSqlParam(i).DbType = IIf(i = 0, WovenServ.DbType.Int64, WovenServ.DbType.String)
                pSqlParam(i).Value = Values(i)
            Next
            ' The service returns the result as XML, which GetDataSet turns back into a DataSet.
            Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_VATCST_Register_RdlcReport", pSqlParam).OuterXml, "")
            ' A missing result, no table, or a first table with no rows all end with the same
            ' message, and no viewer opens.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MessageBox.Show("Records Not Found", Frm.Text, MessageBoxButtons.OK)
                Exit Sub
            End If
            Dim f As New frmRDLCReportViewer
            ' The layout is read from the RDLC folder next to the program; if the file is missing,
            ' the error lands in the Catch below.
            f.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\VATCSTRegister.rdlc"
            Dim ReportParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' Each pair is name and value: company name, the caller's caption as report name, and
            ' the range as dd/MM/yyyy - dd/MM/yyyy.
            For Each p() As String In {New String() {"CompanyName", CompanyName}, New String() {"ReportName", Frm.Text},
                                       New String() {"Date", Format(FromDate, "dd/MM/yyyy") & " - " & Format(ToDate, "dd/MM/yyyy")}}
                Dim ReportParam As New Microsoft.Reporting.WinForms.ReportParameter
                ReportParam.Name = p(0)
                ReportParam.Values.Add(p(1))
                ReportParams.Add(ReportParam)
            Next
            ' The data source name has to match the dataset name inside the layout; only the first
            ' returned table is bound.
            f.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("VATCSTRegisterReportDS_USP_VATCST_Register_RdlcReport", ds.Tables(0)))
            f.ReportViewer1.LocalReport.SetParameters(ReportParams)
            f.ReportViewer1.RefreshReport()
            ' The viewer opens without blocking, so each click opens another viewer window.
            f.Show()
        Catch ex As Exception
            ' Any failure in the query, the layout or the viewer shows here under the calling
            ' form's caption.
            MessageBox.Show(ex.Message, Frm.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormVATCSTReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caption changes before LabelCaption copies it, so the label and the report's name
        ' both follow the Tag.
        If Tag = "JV_VATExpenseReport" Then Me.Text = "GST Expense Report"
        LabelCaption.Text = Me.Text
        Init()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the text is checked; the company id sent is whatever txtCompany.Tag holds.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        ' Without the expense Tag, the type "VAT / CST Register" asks for purchase and sales bills
        ' together.
        Register_Print(Me, IIf(Tag = "JV_VATExpenseReport", "JV_VATExpenseReport", "VAT / CST Register"), Val(txtCompany.Tag), txtCompany.Text, DTPFrom.Value, DTPTo.Value)
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the label runs the same company help as pressing F2 in the box.
        txtCompany_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' The help offers only active companies; a cancelled help leaves the text and the id
            ' unchanged.
            Dim RtnVal As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(txtCompany.Text), " and Active = 'Y'")
            If RtnVal.Ret Then
                txtCompany.Text = Trim(RtnVal.Company_Name)
                txtCompany.Tag = Val(RtnVal.Company_Id)
            End If
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the box clears the id, so Val reads it as 0.
        If Trim(txtCompany.Text) = "" Then txtCompany.Tag = ""
    End Sub

    Private Sub FormVATCSTReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
