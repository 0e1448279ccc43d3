' Runs a ledger statement screen and two RDLC report printouts for the company held in
' TextBoxCompany.Tag. CustomerItemDetail, SalesRegister and LoadLineReport each start by calling
' USP_COMPANY_Header_RdlcPrint through the web service and storing the joined address in the
' shared companyAddress. Each then runs its own procedure and stops with a message when the result
' has no table or no rows. The two report methods pass table 0 and named parameters to a new
' frmRDLCReportViewer; LoadLineReport passes its data set to GridLoad, which fills GrdDtls and the
' balance boxes. Load runs Init and then picks the screen's mode from the form's Tag; the chosen
' ledger's id lives in TextBoxCustomer.Tag, and zero there means no ledger.
Imports ADODB
Imports FPSpreadADO
Imports Microsoft.Reporting.WinForms

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Namespace ELMEVEX
Partial Public Class FormLineReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls the company header procedure, then the item details procedure, and opens the viewer
    ''' without waiting on it. Any exception is shown in a message box and no report opens. No path
    ''' assigns a return value, so callers always get Nothing.
    ''' </summary>
    Private Function CustomerItemDetail()
        Try

            Dim strWsResponse As String
            Dim xmlDocWs As New Xml.XmlDocument


            'Calling Web service

            Dim pobjWovenService As New WovenServ.WovenService

            Dim Ds As New DataSet

            Dim pobjSqlPrmtStrCond As New WovenServ.SqlParameter
            Dim pobjSqlPrmtCompany_Id As New WovenServ.SqlParameter

            Dim pobjSqlPrmts() As WovenServ.SqlParameter


            Dim CompanyDsCond As New DataSet
            pobjSqlPrmtCompany_Id.ParameterName = "@Company_Id"
            pobjSqlPrmtCompany_Id.DbType = WovenServ.DbType.Int64
            pobjSqlPrmtCompany_Id.Value = Val(Me.TextBoxCompany.Tag)
            ' The parameter array is built again before the second call, so this one holds only
            ' the company id.
            pobjSqlPrmts = {pobjSqlPrmtCompany_Id}

            'Calling DataSet
            strWsResponse = pobjWovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", pobjSqlPrmts).OuterXml
            ' Each of the three checks below ends the function with the same message, so a missing
            ' company row stops the report before the detail procedure is called.
            CompanyDsCond = GetDataSet(strWsResponse, "")
            If CompanyDsCond Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If CompanyDsCond.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If CompanyDsCond.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            ' The result has the form "A,B,C - Z" for Address1 A, Address2 B, City C and Zip_Code
            ' Z. It replaces the value written by the Activated handler.
            companyAddress = Trim(CompanyDsCond.Tables(0).Rows(0).Item("Address1")) + "," + Trim(CompanyDsCond.Tables(0).Rows(0).Item("Address2")) + "," + Trim(CompanyDsCond.Tables(0).Rows(0).Item("City")) + " - " + Trim(CompanyDsCond.Tables(0).Rows(0).Item("Zip_Code"))

            pobjSqlPrmtStrCond.ParameterName = "@StrCond"
            pobjSqlPrmtStrCond.DbType = WovenServ.DbType.String
            pobjSqlPrmtStrCond.Value = Condition("CustomerItemDetails")

            pobjSqlPrmts = {pobjSqlPrmtStrCond}

            'Calling DataSet
            strWsResponse = pobjWovenService.FillDatasetFromProcedure("USP_CustomerItem_Details_Report", pobjSqlPrmts).OuterXml
            Ds = GetDataSet(strWsResponse, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim oReportInput As New frmRDLCReportViewer
            Dim ReportPath As String
            ' The .rdlc file is read from the RDLC folder beside the running executable.
            ReportPath = Application.StartupPath + "\RDLC\" + "CustomerItemDetails.rdlc"
            oReportInput.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim rpParam_checkingheading As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_checkingheading.Name = "CompanyName"
            ' The company name comes from the global company details here, whereas SalesRegister
            ' reads Company_Name from the header row.
            rpParam_checkingheading.Values.Add(Trim(gblCompDet.Company))
            Dim rpParam_AccountHolderName As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_AccountHolderName.Name = "CompanyAddress"
            rpParam_AccountHolderName.Values.Add(Trim(companyAddress))
            Dim rpParam_AccountNo As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_AccountNo.Name = "ReportHeading"
            ' Date type index 1 prints the from date twice. For example, pickers showing F and T
            ' give "... Between  F  and  F" at index 1 and "... Between  F  and  T" otherwise.
            rpParam_AccountNo.Values.Add("Customer Item Details Between  " + Trim(Me.DateTimePickerFromDate.Text) + "  and  " & IIf(Me.ComboBoxDateType.SelectedIndex = 1, (Trim(DateTimePickerFromDate.Text)), (Trim(DateTimePickerToDate.Text))))
            Dim rpParam_Account_BankName As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_Account_BankName.Name = "CustomerName"
            ' With no ledger chosen the parameter carries a single space instead of a customer
            ' line.
            If Val(Me.TextBoxCustomer.Tag) = 0 Then
                rpParam_Account_BankName.Values.Add(" ")
            Else
                rpParam_Account_BankName.Values.Add(" For the Customer : " + Trim(Me.TextBoxCustomer.Text))

            End If

            Dim reportparams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)


            reportparams.Add(rpParam_checkingheading)
            reportparams.Add(rpParam_AccountHolderName)
            reportparams.Add(rpParam_AccountNo)

            reportparams.Add(rpParam_Account_BankName)
            ' The data source name must match the dataset name inside the .rdlc. Both the data
            ' source and the parameters must be set before RefreshReport renders the report.
            oReportInput.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("CustomerItemDetails_InvRaisedItems_Report_USP_CustomerItem_Details_Report", Ds.Tables(0)))
            oReportInput.ReportViewer1.LocalReport.SetParameters(reportparams)

            oReportInput.ShowInTaskbar = True
            oReportInput.ReportViewer1.ZoomMode = ZoomMode.Percent
            oReportInput.ReportViewer1.ZoomPercent = 100
            oReportInput.ReportViewer1.RefreshReport()
            ' Show is non-modal, so the function returns while the viewer stays open.
            oReportInput.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message)
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Follows the same path as CustomerItemDetail, but calls USP_Sales_Register_RdlcReport and
    ''' also passes the two VAT rates.
    ''' </summary>
    Private Function SalesRegister()
        Try

            Dim strWsResponse As String
            Dim xmlDocWs As New Xml.XmlDocument


            'Calling Web service

            Dim pobjWovenService As New WovenServ.WovenService

            Dim Ds As New DataSet

            Dim pobjSqlPrmtStrCond As New WovenServ.SqlParameter
            Dim pobjSqlPrmtCompany_Id As New WovenServ.SqlParameter
            Dim PobjSqlPrmtVatper1 As New WovenServ.SqlParameter
            Dim PobjSqlPrmtVatper2 As New WovenServ.SqlParameter
            Dim pobjSqlPrmts() As WovenServ.SqlParameter


            Dim CompanyDsCond As New DataSet
            pobjSqlPrmtCompany_Id.ParameterName = "@Company_Id"
            pobjSqlPrmtCompany_Id.DbType = WovenServ.DbType.Int64
            pobjSqlPrmtCompany_Id.Value = Val(Me.TextBoxCompany.Tag)
            pobjSqlPrmts = {pobjSqlPrmtCompany_Id}

            'Calling DataSet
            strWsResponse = pobjWovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", pobjSqlPrmts).OuterXml
            CompanyDsCond = GetDataSet(strWsResponse, "")
            If CompanyDsCond Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If CompanyDsCond.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If CompanyDsCond.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(CompanyDsCond.Tables(0).Rows(0).Item("Address1")) + "," + Trim(CompanyDsCond.Tables(0).Rows(0).Item("Address2")) + "," + Trim(CompanyDsCond.Tables(0).Rows(0).Item("City")) + " - " + Trim(CompanyDsCond.Tables(0).Rows(0).Item("Zip_Code"))

            pobjSqlPrmtStrCond.ParameterName = "@Strcond"
            pobjSqlPrmtStrCond.DbType = WovenServ.DbType.String
            pobjSqlPrmtStrCond.Value = Condition("SalesRegister")

            PobjSqlPrmtVatper1.ParameterName = "@VatPer1"
            PobjSqlPrmtVatper1.DbType = WovenServ.DbType.Double
            ' TAX1 and TAX2 go to the procedure here and again as report parameters below, so the
            ' printed rates are the same values that were sent.
            PobjSqlPrmtVatper1.Value = TAX1

            PobjSqlPrmtVatper2.ParameterName = "@VatPer2"
            PobjSqlPrmtVatper2.DbType = WovenServ.DbType.Double
            PobjSqlPrmtVatper2.Value = TAX2

            Dim PobjSqlPrmtCompany_Id1 As New WovenServ.SqlParameter
            PobjSqlPrmtCompany_Id1.ParameterName = "@Company_Id"
            PobjSqlPrmtCompany_Id1.DbType = WovenServ.DbType.String
            PobjSqlPrmtCompany_Id1.Value = Val(Me.TextBoxCompany.Tag)

            pobjSqlPrmts = {pobjSqlPrmtStrCond, PobjSqlPrmtVatper1, PobjSqlPrmtVatper2, PobjSqlPrmtCompany_Id1}

            'Calling DataSet
            strWsResponse = pobjWovenService.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", pobjSqlPrmts).OuterXml
            Ds = GetDataSet(strWsResponse, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            End If

            Dim oReportInput As New frmRDLCReportViewer
            Dim ReportPath As String
            ReportPath = Application.StartupPath + "\RDLC\SalesRegister.rdlc"
            oReportInput.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim rpParam_checkingheading As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_checkingheading.Name = "CompanyName"
            ' The company name is taken from the header row that was just fetched.
            rpParam_checkingheading.Values.Add(Trim(CompanyDsCond.Tables(0).Rows(0).Item("Company_Name")))
            Dim rpParam_AccountHolderName As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_AccountHolderName.Name = "CompanyAddress"
            rpParam_AccountHolderName.Values.Add(Trim(companyAddress))
            Dim rpParam_AccountNo As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_AccountNo.Name = "ReportHeading"
            ' When the pay mode is "Both" there is no prefix. Any other item is shown in brackets,
            ' e.g. "Cash" gives "(Cash)  Sales Report Between  ...". The closing date follows the
            ' same date-type rule as CustomerItemDetail.
            rpParam_AccountNo.Values.Add(IIf(Me.ComboBoxPayMode.SelectedItem = "Both", "", "(" & Me.ComboBoxPayMode.SelectedItem & ") ") & " Sales Report Between  " & Trim(Me.DateTimePickerFromDate.Text) & "  and  " & IIf(Me.ComboBoxDateType.SelectedIndex = 1, (Trim(DateTimePickerFromDate.Text)), (Trim(DateTimePickerToDate.Text))))
            Dim rpParam_Account_BankName As New Microsoft.Reporting.WinForms.ReportParameter
            rpParam_Account_BankName.Name = "CustomerName"
            If Val(Me.TextBoxCustomer.Tag) = 0 Then
                rpParam_Account_BankName.Values.Add(" ")
            Else
                rpParam_Account_BankName.Values.Add(" For the Customer : " + Trim(Me.TextBoxCustomer.Text))

            End If

            Dim rpParamTAX1 As New Microsoft.Reporting.WinForms.ReportParameter
            rpParamTAX1.Name = "TAX1"
            rpParamTAX1.Values.Add(TAX1)

            Dim rpParamTAX2 As New Microsoft.Reporting.WinForms.ReportParameter
            rpParamTAX2.Name = "TAX2"
            rpParamTAX2.Values.Add(TAX2)

            Dim reportparams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            reportparams.Add(rpParam_checkingheading)
            reportparams.Add(rpParam_AccountHolderName)
            reportparams.Add(rpParam_AccountNo)

            reportparams.Add(rpParam_Account_BankName)
            reportparams.Add(rpParamTAX1)
            reportparams.Add(rpParamTAX2)
            ' This name must match the dataset name in SalesRegister.rdlc.
            oReportInput.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Sales_Register_Report1_USP_Sales_Register_RdlcReport", Ds.Tables(0)))
            oReportInput.ReportViewer1.LocalReport.SetParameters(reportparams)

            oReportInput.ShowInTaskbar = True
            oReportInput.ReportViewer1.ZoomMode = ZoomMode.Percent
            oReportInput.ReportViewer1.ZoomPercent = 100
            oReportInput.ReportViewer1.RefreshReport()
            oReportInput.Show()
        Catch Exp As Exception
            MsgBox(Exp.Message)
            Exit Function
        End Try

    End Function

    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs every time the form becomes active, so it resets companyAddress from the
        ' global details even after a report method has stored the header-procedure format. Here
        ' Addr3 and Area are joined with no comma between them.
        companyAddress = Trim(gblCompDet.Addr1) + "," + Trim(gblCompDet.Addr2) + "," + Trim(gblCompDet.Addr3) + Trim(gblCompDet.Area) + "," + Trim(gblCompDet.City) + "-" + Trim(gblCompDet.Pincode)
        ' The delay-days label and box are hidden again on every activation.
        Labeldelaydays.Visible = False
        LabelCustError.Visible = True
        TextBoxdelaydays.Visible = False
        PnlSD.Visible = True
    End Sub

    Private Sub FormLineReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormLineReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Close raises FormClosing, so Escape goes through the same Esc_FormClosing path as the
        ' close button. Keys pressed in child controls reach this handler only when the form's
        ' KeyPreview is set.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormLineReport_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    ''' <summary>A minimized window takes the tool-window border; restored, the sizable one.</summary>
    Private Sub FormLineReport_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    Private Sub FormDCReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Init runs first so that the mode settings below can override its defaults, such as the
        ' dates the GroupLineReport mode copies in.
        Init()
        ' The IncPDC setting is read per company and branch. Only "Y" ticks the box; any other
        ' value leaves it as the designer set it.
        IncPDC = Trim(gblParameterValue("IncPDC", gblCompDet.CompanyId, gblBranchId))
        If IncPDC = "Y" Then
            ChkIncludePDC.Checked = True
        End If
        GrpPrint.Visible = False
        ' The three Tag tests are independent. A Tag that matches none of them leaves GrpPrint
        ' hidden and the ledger type group visible.
        If Me.Tag = "CustomerStatementAccount" Then


            Me.LabelCaption.Text = "Statement of Accounts Customer"
            Me.Text = "Statement of Accounts Report"
            Me.GrpLederType.Visible = False
            Me.RbtCustomer.Checked = True
            Me.GrpPrint.Visible = True
        End If
        If Me.Tag = "StatementOfAccount" Then
            Me.LabelCaption.Text = "Statement of Accounts Supplier"
            Me.Text = "Supplier Accounts Report"
            Me.GrpLederType.Visible = False
            Me.RbtSupplier.Checked = True
            Me.GrpPrint.Visible = True
            ' Row 0 is the header row, so this turns the headers of columns 5 and 6 into buttons.
            With GrdDtls
                .Row = 0
                .Col = (5)
                .CellType = CellTypeConstants.CellTypeButton
                .TypeButtonText = "Payment"

                .Col = 6
                .CellType = CellTypeConstants.CellTypeButton
                .TypeButtonText = "Amount"
            End With
        End If
        If Me.Tag = "GroupLineReport" Then
            Me.LabelCaption.Text = "Ledger Group Report Details"
            Me.Text = "Ledger Group Report Details"
            Me.ChkIncludePDC.Visible = False
            Me.GrpLederType.Visible = False
            ' The ledger and dates come from shared values set before the form opened.
            ' LoadLineReport then runs at once, so this mode needs no Show button press.
            Me.TextBoxCustomer.Tag = GroupLedgerid
            Me.TextBoxCustomer.Text = GroupLedger
            Me.DateTimePickerFromDate.Text = GroupFromDate
            Me.DateTimePickerToDate.Text = GroupToDate
            Call LoadLineReport()
        End If
    End Sub


    Private Sub ButtonExit_Click(sender As Object, e As EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonShowReport_Click(sender As Object, e As EventArgs) Handles ButtonShowReport.Click

        ' Only the company text is checked for a blank, but the report calls use the company id
        ' from its Tag.
        If Trim(Me.TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            Me.TextBoxCompany.Focus()
            Exit Sub
        End If

        If Val(Me.TextBoxCustomer.Tag) = 0 Then
            MsgBox("Please Select Ledger", MsgBoxStyle.Information, Me.Text)
            Me.TextBoxCustomer.Focus()
            Exit Sub
        End If
        ' The boxes are emptied before loading, so a load that ends with "Records Not Found"
        ' leaves no figures from the previous ledger.
        Me.txtClosingCredit.Text = ""
        Me.txtClosingDebit.Text = ""
        Me.txtCreditOpngBal.Text = ""
        Me.txtDebitOpngBal.Text = ""
        Me.TxttotalCredit.Text = ""
        Me.TxtTotalDebit.Text = ""
        Call LoadLineReport()
        ' The ledger type group is disabled after the first load attempt, whether or not any data
        ' came back.
        GrpLederType.Enabled = False

    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        Call CustomerStatementAccount()
    End Sub


    Private Sub TextBoxCustomer_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then
            ' F2 or Enter opens the ledger search, seeded with the typed text and limited to
            ' active ledgers.
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y'")
            ' Both the Text and the Tag are set. The Tag is what the other methods test, so typing
            ' a name without picking from the search leaves no ledger selected.
            If Help.Ret = True Then TextBoxCustomer.Text = Trim(Help.Customer_Name) : TextBoxCustomer.Tag = Val(Help.Customer_Id)
        End If
    End Sub

    ''' <summary>
    ''' Builds a SQL fragment in which each part starts with " and ", so it can follow other
    ''' conditions. RptName is not used. Ledger, company and branch filters are added only when
    ''' their ids are non-zero. For example, ledger 42, company 1 and branch 0 give " and T.LedgerId
    ''' = 42 and T.CompanyId = 1" followed by the date range.
    ''' </summary>
    Private Function ConditionForLine(RptName As String) As String
        ConditionForLine = ""
        If Val(Me.TextBoxCustomer.Tag) <> 0 Then ConditionForLine = " and T.LedgerId = " & Val(Me.TextBoxCustomer.Tag)
        If Val(gblCompId) <> 0 Then ConditionForLine = ConditionForLine & " and T.CompanyId = " & Val(gblCompId)
        If Val(gblBranchId) <> 0 Then ConditionForLine = ConditionForLine & " and T.BranchId = " & Val(gblBranchId)
        ' Style 112 turns Trans_Date into an eight-digit yyyymmdd string, and BETWEEN compares
        ' strings. The range therefore works as a date range only if DtToYMD returns that same
        ' form. The date filter is always added.
        ConditionForLine = ConditionForLine & " and  convert(varchar(10),T.Trans_Date,112) between '" & DtToYMD(Me.DateTimePickerFromDate.Value) & "' and '" & DtToYMD(Me.DateTimePickerToDate.Value) & "'"
    End Function

    ''' <summary>
    ''' Fetches the ledger's vouchers and opening balance and passes them to GridLoad. On any empty
    ''' result it resets the grid to ten blank rows, and exceptions are shown as a warning.
    ''' </summary>
    Private Function LoadLineReport()
        Try
            Dim strWsResponse As String
            Dim xmlDocWs As New Xml.XmlDocument
            Dim pobjWovenService As New WovenServ.WovenService
            Dim Ds As New DataSet
            Dim DsGrdDtls As New DataSet
            ' This repeats the Show button's check, because the GroupLineReport mode reaches this
            ' method straight from Load.
            If Val(Me.TextBoxCustomer.Tag) = 0 Then
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                TextBoxCustomer.Focus()
                Exit Function
            End If
            Dim pobjSqlPrmtStrCond As New WovenServ.SqlParameter
            Dim pobjSqlPrmtCompanyId As New WovenServ.SqlParameter
            Dim pobjSqlPrmtLedgerId As New WovenServ.SqlParameter
            Dim pobjSqlPrmtStrType As New WovenServ.SqlParameter
            Dim pobjSqlPrmtPdcStr As New WovenServ.SqlParameter
            Dim pobjSqlPrmtStrfromDate As New WovenServ.SqlParameter
            Dim pobjSqlPrmts() As WovenServ.SqlParameter
            Dim Openingcrdt As Double = 0.0
            Dim Openingdbt As Double = 0.0
            Dim Closingcrdt As Double = 0.0
            Dim Closingdbt As Double = 0.0
            Dim totcrdt As Double = 0.0
            Dim totdbt As Double = 0.0
            ' Sets the shared ReportType to "R" on every load attempt.
            ReportType = "R"
            Dim CompanyDsCond As New DataSet
            pobjSqlPrmtCompanyId.ParameterName = "@Company_Id"
            pobjSqlPrmtCompanyId.DbType = WovenServ.DbType.Int64
            pobjSqlPrmtCompanyId.Value = Val(Me.TextBoxCompany.Tag)
            pobjSqlPrmts = {pobjSqlPrmtCompanyId}

            'Calling DataSet
            strWsResponse = pobjWovenService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", pobjSqlPrmts).OuterXml
            CompanyDsCond = GetDataSet(strWsResponse, "")
            If CompanyDsCond Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If CompanyDsCond.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If CompanyDsCond.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(CompanyDsCond.Tables(0).Rows(0).Item("Address1")) + "," + Trim(CompanyDsCond.Tables(0).Rows(0).Item("Address2")) + "," + Trim(CompanyDsCond.Tables(0).Rows(0).Item("City")) + " - " + Trim(CompanyDsCond.Tables(0).Rows(0).Item("Zip_Code"))

            pobjSqlPrmtStrCond.ParameterName = "@StrCon"
            pobjSqlPrmtStrCond.DbType = WovenServ.DbType.String
            ' The condition string already holds the ledger and the date range, which are also
            ' sent separately below as @LedgerId, @FromDate and @ToDate.
            pobjSqlPrmtStrCond.Value = ConditionForLine("")

            pobjSqlPrmtStrfromDate.ParameterName = "@FromDate"
            pobjSqlPrmtStrfromDate.DbType = WovenServ.DbType.String
            pobjSqlPrmtStrfromDate.Value = DtToYMD(Me.DateTimePickerFromDate.Value)

            pobjSqlPrmtLedgerId.ParameterName = "@LedgerId"
            pobjSqlPrmtLedgerId.DbType = WovenServ.DbType.Int64
            pobjSqlPrmtLedgerId.Value = Val(Me.TextBoxCustomer.Tag)

            pobjSqlPrmtStrType.ParameterName = "@StrType"
            pobjSqlPrmtStrType.DbType = WovenServ.DbType.String
            pobjSqlPrmtStrType.Value = ""

            pobjSqlPrmtPdcStr.ParameterName = "@PdcStr"
            pobjSqlPrmtPdcStr.DbType = WovenServ.DbType.String
            ' When post-dated cheques are included the filter is a single space. Otherwise only
            ' rows with T.Regularized = 'Y' are kept.
            If ChkIncludePDC.Checked = True Then
                pobjSqlPrmtPdcStr.Value = " "
            Else
                pobjSqlPrmtPdcStr.Value = " and T.Regularized ='Y'"
            End If

            Dim pobjSqlPrmtToDate As New WovenServ.SqlParameter
            pobjSqlPrmtToDate.ParameterName = "@ToDate"
            pobjSqlPrmtToDate.DbType = WovenServ.DbType.String
            pobjSqlPrmtToDate.Value = DtToYMD(Me.DateTimePickerToDate.Value)

            pobjSqlPrmts = {pobjSqlPrmtStrCond, pobjSqlPrmtStrfromDate, pobjSqlPrmtLedgerId, pobjSqlPrmtStrType, pobjSqlPrmtPdcStr, pobjSqlPrmtToDate}

            'Calling DataSet
            Application.DoEvents()


            ' Application.DoEvents just before this call lets pending window messages run before
            ' the web call blocks the UI thread.
            strWsResponse = pobjWovenService.FillDatasetFromProcedure("USP_Customer_Accounts", pobjSqlPrmts).OuterXml
            DsGrdDtls = GetDataSet(strWsResponse, "")
            If DsGrdDtls Is Nothing Then
                MsgBox("Records Not Found")
                ' Setting MaxRows to zero and then to ten leaves ten empty rows in place of the
                ' last ledger's entries.
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If
            If DsGrdDtls.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If
            ' At least two tables are required because GridLoad reads the opening balance from
            ' table 1.
            If DsGrdDtls.Tables.Count < 2 Then
                MsgBox("Records Not Found")
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If
            If DsGrdDtls.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                GrdDtls.MaxRows = 0
                GrdDtls.MaxRows = 10
                Exit Function
            End If

            If DsGrdDtls.Tables(0).Rows.Count <> 0 Then
                Call GridLoad(DsGrdDtls)
            End If

            Exit Function

        Catch Exp As Exception
            ' The exception message is shown with the form's caption, and the grid and boxes keep
            ' whatever state they had when it was thrown.
            MessageBox.Show(Exp.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End Try
    End Function


    ''' <summary>
    ''' Resets the filters and puts back the logged-in company.
    ''' </summary>
    Private Sub Init()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCustomer.Text = ""
        ' An empty Tag gives Val = 0, so the Show button and LoadLineReport refuse to run until a
        ' ledger is picked again.
        TextBoxCustomer.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Empties the grid (back to ten blank rows) and the opening, total and closing boxes.
    ''' </summary>
    Private Sub Clears()
        ' Going through zero first discards the old rows' contents, so the ten rows that come back
        ' are empty.
        GrdDtls.MaxRows = 0
        GrdDtls.MaxRows = 10
        txtClosingCredit.Text = ""
        txtClosingDebit.Text = ""
        txtCreditOpngBal.Text = ""
        txtDebitOpngBal.Text = ""
        TxttotalCredit.Text = ""
        TxtTotalDebit.Text = ""
    End Sub

    ''' <summary>
    ''' Fills GrdDtls with the ledger's vouchers (table 0, laid out as the USP_Customer_Accounts
    ''' table of CustomerAccountsDS) and a running balance that starts from the OpeningBal of
    ''' table 1 (its USP_Customer_Accounts_Summary table); then writes the opening, total and
    ''' closing boxes. A balance below zero is a credit. For example, opening 500 Dr, a 200 debit
    ''' and a 900 credit give 700.00 Dr, then 200.00 Cr.
    ''' </summary>
    Private Sub GridLoad(ByVal DsGrdDtls As DataSet)
        Dim TotDebit As Double = 0
        Dim TotCredit As Double = 0
        Dim Bal As Double = 0
        ' With no summary row, the opening balance is zero.
        If DsGrdDtls.Tables(1).Rows.Count <> 0 Then Bal = Val(DsGrdDtls.Tables(1).Rows(0)("OpeningBal"))
        ' The signed opening balance is split into two non-negative shared values. For example,
        ' -300 gives OpenDebit 0 and OpenCredit 300.
        OpenDebit = IIf(Bal > 0, Bal, 0)
        OpenCredit = IIf(Bal < 0, -Bal, 0)
        ' Clears runs after the opening balance is read but before the opening box is written,
        ' because Clears empties that box too.
        Clears()
        If Bal < 0 Then txtCreditOpngBal.Text = Format(-Bal, "#,##0.00") Else txtDebitOpngBal.Text = Format(Bal, "#,##0.00")
        With GrdDtls
            ' The grid is sized to the data exactly. Row 0 is the header, so data row i goes in
            ' grid row i + 1.
            .MaxRows = DsGrdDtls.Tables(0).Rows.Count
            For i As Integer = 0 To DsGrdDtls.Tables(0).Rows.Count - 1
                .Row = i + 1
                .Col = COLVoucherNo : .Text = Trim(DsGrdDtls.Tables(0).Rows(i)("VoucherNo"))
                .Col = COLVoucherDate : .Text = Trim(DsGrdDtls.Tables(0).Rows(i)("VoucherDate"))
                .Col = COLNarration : .Text = Trim(DsGrdDtls.Tables(0).Rows(i)("Remarks"))
                .Col = COLVoucherType : .Text = Trim(DsGrdDtls.Tables(0).Rows(i)("VType"))
                .Col = COLDebit : .Text = Format(Val(DsGrdDtls.Tables(0).Rows(i)("Debit")), "#0.00")
                .Col = COLCredit : .Text = Format(Val(DsGrdDtls.Tables(0).Rows(i)("Credit")), "#0.00")
                TotDebit += Val(DsGrdDtls.Tables(0).Rows(i)("Debit"))
                TotCredit += Val(DsGrdDtls.Tables(0).Rows(i)("Credit"))
                ' The balance is rebuilt from the opening balance and the running totals on every
                ' row, so each row shows the balance after its own entry.
                Bal = OpenDebit - OpenCredit + TotDebit - TotCredit
                ' Grid cells use "#0.00" while the boxes use "#,##0.00", so 1234.5 shows as
                ' "1234.50" here and "1,234.50" in the totals. A balance of exactly zero shows
                ' "0.00 Dr".
                .Col = COLBalance : .Text = Format(Math.Abs(Bal), "#0.00") & IIf(Bal < 0, " Cr", " Dr")
            Next
        End With
        TxtTotalDebit.Text = Format(TotDebit, "#,##0.00")
        TxttotalCredit.Text = Format(TotCredit, "#,##0.00")
        ' If there are no voucher rows, Bal is still the opening balance, so the closing box
        ' repeats the opening one. A zero closing balance goes to the debit box.
        If Bal < 0 Then txtClosingCredit.Text = Format(-Bal, "#,##0.00") Else txtClosingDebit.Text = Format(Bal, "#,##0.00")
    End Sub
End Class
End Namespace
