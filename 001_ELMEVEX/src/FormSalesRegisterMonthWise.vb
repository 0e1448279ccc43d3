' On load the form fills the fiscal-year list, then Init selects the login company and year and
' blanks the customer. The customer and company boxes search through Customer_Help and
' Company_Help, keeping the chosen ids in their Tags. Show Report checks the company and year,
' then SalesRegisterMonthWise reads the company's header for its address. It then runs
' ProcedureName with the company, the customer and 1 April of the chosen year, binds each returned
' table to the report under DataSetName and its Tables entry, and opens the viewer. ProcedureName,
' DataSetName, ReportFile and Tables are the only names the report path uses.
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
''' <summary>
''' Month Wise Sales Register: per customer of the chosen company (or the one customer picked), the sales and the
''' receipts of each month of the chosen fiscal year (April to March), printed with the month totals.
''' FormSalesRegisterMonthWise_WithoutReceipt prints the same without the receipts (its own procedure and tables).
''' </summary>
Public Class FormSalesRegisterMonthWise
    ''' <summary>
    ''' Built from the header row as Address1,Address2,City - Zip_Code and passed as the
    ''' CompanyAddress parameter.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>The procedure, the typed DataSet and the report; the procedure's result sets bind to Tables in order.</summary>
    Protected ProcedureName As String = "USP_MonthWise_SalesRegister_ReportNew"
    Protected DataSetName As String = "MonthWise_SalesRegister"
    Protected ReportFile As String = "MonthWiseSalesRegister.rdlc"
    ''' <summary>
    ''' Example: the second result set is bound as
    ''' MonthWise_SalesRegister_Usp_Monthwise_SalesRegister_Receipt_Total, which has to be a dataset
    ''' name in the report.
    ''' </summary>
    Protected Tables() As String = {"USP_MonthWise_SalesRegister_ReportNew", "Usp_Monthwise_SalesRegister_Receipt_Total", "Usp_MonthWise_SalesRegister_Sales_total"}

    Private Sub Init()
        TextBoxCustomer.Text = ""
        TextBoxCustomer.Tag = ""
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        ' Load_FinancialYear runs before Init, so the list already holds the year written here.
        CmbFiscalYear.Text = gblFiscalYear
        TextBoxCustomer.Focus()
    End Sub
    ''' <summary>The ten fiscal years before the current one (gblFiscalYear, "2026-2027") and the current one.</summary>
    Private Sub Load_FinancialYear()
        ' Example: Val stops at the dash, so "2026-2027" gives 2026 and the loop adds 2016-2017 up
        ' to 2026-2027, oldest first; text with no leading number gives 0 and the list stays
        ' empty.
        Dim StartYear As Integer = Val(gblFiscalYear)
        If StartYear = 0 Then Exit Sub
        For i As Integer = StartYear - 10 To StartYear
            CmbFiscalYear.Items.Add(i.ToString() & "-" & (i + 1).ToString())
        Next
    End Sub
    Private Sub Customer_Help()
        Dim StrCondition As String = ""
        Dim ClsObj As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Users without the customer log see active Sundry Debtors of the chosen company or
            ' those marked Common; users with it see only the customers linked to their login; any
            ' other value runs no search.
            If Trim(gblUserDet.Customer_Log) = "N" Then
                StrCondition += " and tc.Active = 'Y'"
                StrCondition += " and GroupName = 'Sundry Debtors'"
                ' The company id comes from the Tag, so a blank company gives Val 0 here.
                StrCondition += " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
                Ret = ClsObj.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), StrCondition, "")
                If Ret.Ret = True Then
                    TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                    TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                StrCondition = " Customer_Log = 'Y' "
                StrCondition += " and userID = " & Val(gblUserId)
                Ret = ClsObj.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), StrCondition)
                If Ret.Ret = True Then
                    TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                    TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Private Sub Company_Help()
        Dim ClsObj As New clsGblSearch
        Dim Ret As New clsGblSearch.ELMEVEX_CompanyType
        Try
            Ret = ClsObj.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Ret.Ret = True Then
                TextBoxCompany.Text = Trim(Ret.Company_Name)
                TextBoxCompany.Tag = Val(Ret.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>The company's header, then the register of the fiscal year, in the viewer.</summary>
    Private Sub SalesRegisterMonthWise()
        Try
            Dim wovenCollServ As New WovenServ.WovenService
            Dim SqlPCompany As New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}
            ' The header is read first; without a header row no report is shown.
            Dim DsComp As DataSet = GetDataSet(wovenCollServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", {SqlPCompany}).OuterXml, "")
            If DsComp Is Nothing OrElse DsComp.Tables.Count = 0 OrElse DsComp.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            companyAddress = Trim(DsComp.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DsComp.Tables(0).Rows(0).Item("City")) & " - " & Trim(DsComp.Tables(0).Rows(0).Item("Zip_Code"))

            ' The same company parameter object is reused for the second call.
            Dim SqlPara() As WovenServ.SqlParameter = {SqlPCompany,
                New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomer.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = New Date(Val(CmbFiscalYear.Text), 4, 1)}}
            Dim ds As DataSet = GetDataSet(wovenCollServ.FillDatasetFromProcedure(ProcedureName, SqlPara).OuterXml, "")
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            Dim frm As New frmRDLCReportViewer
            frm.ReportViewer1.LocalReport.ReportPath = System.Windows.Forms.Application.StartupPath & "\RDLC\" & ReportFile
            ' Math.Min binds only the tables that both appear in Tables and come back from the
            ' procedure; any extra result sets are left out.
            For i As Integer = 0 To Math.Min(Tables.Length, ds.Tables.Count) - 1
                frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource(DataSetName & "_" & Tables(i), ds.Tables(i)))
            Next
            Dim userParameters As New List(Of ReportParameter)
            ' The heading's name comes from the login company, while the address comes from the
            ' header read for the company in the box.
            For Each Pair In {({"CompanyName", Trim(gblCompDet.Company)}), ({"CompanyAddress", Trim(companyAddress)}), ({"Year", Trim(CmbFiscalYear.Text)})}
                Dim userParameter As New ReportParameter
                userParameter.Name = Pair(0)
                userParameter.Values.Add(Pair(1))
                userParameters.Add(userParameter)
            Next
            frm.ReportViewer1.LocalReport.SetParameters(userParameters)
            frm.ShowInTaskbar = True
            ' The viewer opens fitted to the page width and without blocking this form.
            frm.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            frm.ReportViewer1.RefreshReport()
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub FormSalesRegisterMonthWise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Load_FinancialYear()
        Init()
    End Sub
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the text is checked here; the KeyUp handler below blanks the Tag whenever the text
        ' is emptied.
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If
        ' A year that is typed rather than picked leaves the index at -1 and is refused.
        If CmbFiscalYear.SelectedIndex < 0 Then
            MsgBox("Please select the Fiscal Year", MsgBoxStyle.Information, Me.Text)
            CmbFiscalYear.Focus()
            Exit Sub
        End If
        SalesRegisterMonthWise()
    End Sub
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        ' Clicking the label runs the same search as pressing F2 in the box.
        TextBoxCustomer_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Customer_Help()
    End Sub
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' Clearing the box drops the customer filter.
        If Len(TextBoxCustomer.Text) = 0 Then TextBoxCustomer.Tag = ""
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        TextBoxCompany_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Company_Help()
    End Sub
    Private Sub TextBoxCompany_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Tag = ""
    End Sub
    Private Sub FormSalesRegisterMonthWise_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FormSalesRegisterMonthWise_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
