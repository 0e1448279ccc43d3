' Customer report code for this form: each routine calls a stored procedure through
' WovenServ.WovenService, turns the returned XML back into a DataSet with GetDataSet, and checks
' that it holds rows before going on. CustomerOutstanding_Report, LoadCustomerStatementAccount and
' CustomerStatementAccount first load the company header row and build the shared companyAddress
' field. They then run the main procedure. The two report routines feed the rows into an RDLC
' report in frmRDLCReportViewer. LoadCustomerStatementAccount instead fills GridCusSOA and the
' debit, credit and balance text boxes, using the shared CreditT, DebitT and CBT fields as running
' totals. Errors are shown in a message box, except in
' RetSalesBillNo_PaymentReceiptDetails_Report, which rethrows them.
Imports System.Xml
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Imports BlOODCHAIN
Imports System.Web.Mail.SmtpMail
Imports System.Web.Mail

Namespace ELMEVEX
Partial Public Class FormItemWiselastsales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Statement-of-account grid filled by LoadCustomerStatementAccount. Column 1 holds the voucher
    ''' number with Voucher_Id as its cell tag, column 2 the date, column 3 the narration with
    ''' VoucherType as its tag, and columns 4 and 5 the debit and credit amounts. clearItemsCUSSOA
    ''' empties it.
    ''' </summary>
    Friend WithEvents GridCusSOA As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' Returns the sales bill numbers settled by one payment receipt as a comma-separated list. On
    ''' no data it returns Nothing, not an empty string, after showing a message. An exception is
    ''' passed to the caller.
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(ByVal PaymentReceiptId As Integer) As String
        Dim Strsql As String
        Dim strReturn As String
        Dim xmldoc As XmlDocument
        Dim objService As WovenServ.WovenService
        Dim param(0) As WovenServ.SqlParameter
        Dim ds As New DataSet


        Try
            xmldoc = New XmlDocument()
            objService = New WovenServ.WovenService
            ds = New DataSet

            Dim ParamCond As New WovenServ.SqlParameter()

            Dim SalesBillNo As String = ""

            ParamCond.ParameterName = "@StrCond"
            ParamCond.DbType = DbType.String
            ' The condition text comes from Condition and goes to the procedure unchanged as the
            ' single @StrCond argument.
            ParamCond.Value = Condition("PaymentReceiptDetails")
            param(0) = ParamCond

            ' The service hands back an XML document. Its OuterXml text is what GetDataSet parses,
            ' so the two calls must stay paired.
            Strsql = objService.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", param).OuterXml
            ds = GetDataSet(Strsql)

            If (ds Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            Dim Filteredrows() As DataRow
            ' The procedure's rows are narrowed on the client to the one receipt. For
            ' PaymentReceiptId 12 the filter is Payment_Receipt_Id ='12'. If no row matches, the
            ' loop below never runs and the function returns an empty string rather than Nothing.
            Filteredrows = ds.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")

            For i As Integer = 0 To Filteredrows.Length - 1

                ' Every bill number is trimmed and followed by a comma. Bills "S1" and "S2" build
                ' "S1,S2,".
                SalesBillNo = SalesBillNo & Trim(Filteredrows(i).Item("SalesBillNo")) & ","

            Next

            ' Stops Left from getting a negative length when nothing matched. Otherwise it removes
            ' the last comma, so "S1,S2," becomes "S1,S2".
            If SalesBillNo.Length > 0 Then
                SalesBillNo = Microsoft.VisualBasic.Left(SalesBillNo, SalesBillNo.Length - 1)
            End If

            Return SalesBillNo

        Catch ex As Exception
            Throw
        Finally
        End Try


    End Function

    ''' <summary>
    ''' Shows the outstanding-receipts RDLC report. It makes two procedure calls, the company header
    ''' and then the receipts, and any empty result stops it with a message before a viewer is
    ''' created. No value is assigned, so callers get Nothing.
    ''' </summary>
    Private Function CustomerOutstanding_Report()
        Dim Strsql As String
        Dim strReturn As String
        Dim xmldoc As XmlDocument
        Dim objService As WovenServ.WovenService
        Dim param(0) As WovenServ.SqlParameter
        Dim ds As New DataSet


        Try
            xmldoc = New XmlDocument()
            objService = New WovenServ.WovenService
            ds = New DataSet

            Dim ParamCond As New WovenServ.SqlParameter()

            Dim ParamCId As New WovenServ.SqlParameter()

            Dim ds1 As New DataSet


            ParamCId.ParameterName = "@Company_Id"
            ParamCId.DbType = DbType.Int64
            ParamCId.Value = Val(TextBoxCompany.Tag)
            param(0) = ParamCId

            Strsql = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            ds1 = GetDataSet(Strsql)

            If (ds1 Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            ' Builds the one-line header address from the first header row, ending in the GSTIN
            ' taken from the TNGST column, e.g. "Addr1,Addr2,City - Zip, GSTIN : value". It is
            ' stored in the form-level companyAddress field.
            companyAddress = Trim(ds1.Tables(0).Rows(0).Item("Address1")) & "," & Trim(ds1.Tables(0).Rows(0).Item("Address2")) & "," & Trim(ds1.Tables(0).Rows(0).Item("City")) & " - " & Trim(ds1.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN : " & Trim(ds1.Tables(0).Rows(0).Item("TNGST"))

            ParamCond.ParameterName = "@StrCond"

            ParamCond.DbType = DbType.String
            ParamCond.Value = Condition("CustomerOutstandingReceipts")
            ' ReDim without Preserve clears the array, so both slots are filled again. The
            ' @Company_Id parameter from the header call is reused as the second argument.
            ReDim param(1)
            param(0) = ParamCond
            param(1) = ParamCId

            Strsql = objService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report ", param).OuterXml
            ds = GetDataSet(Strsql)

            If (ds Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            Dim rview2 As New frmRDLCReportViewer
            Dim reppath As String
            ' The report definition is loaded from an RDLC folder beside the running executable,
            ' so the file must be deployed there.
            reppath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReport.rdlc"
            rview2.ReportViewer1.LocalReport.ReportPath = reppath

            Dim reportParameter1 As New ReportParameter
            reportParameter1.Name = "CompanyName"
            reportParameter1.Values.Add(Trim(TextBoxCompany.Text))

            Dim reportParameter2 As New ReportParameter
            reportParameter2.Name = "CompanyAddress"
            reportParameter2.Values.Add(Trim(companyAddress))

            Dim reportParameter3 As New ReportParameter
            reportParameter3.Name = "ReportHeading"
            ' When ComboBoxDateType index 1 is selected, the heading shows the from-date as both
            ' ends of the range, matching a single-date choice. Otherwise it shows the from-date
            ' and to-date.
            reportParameter3.Values.Add("Outstanding Receipts Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim reportParameter4 As New ReportParameter
            reportParameter4.Name = "CustomerName"
            ' A customer tag of 0 means no customer was picked. A single space is passed so the
            ' CustomerName parameter still gets a value.
            If Val(TextBoxCustomer.Tag) = 0 Then
                reportParameter4.Values.Add(" ")
            Else
                reportParameter4.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
            End If


            Dim reportParameters As New List(Of ReportParameter)()
            reportParameters.Add(reportParameter1)
            reportParameters.Add(reportParameter2)
            reportParameters.Add(reportParameter3)
            reportParameters.Add(reportParameter4)
            ' The data source name must match the dataset name declared inside the RDLC file. The
            ' data source and parameters are set before RefreshReport so the first render uses
            ' them.
            rview2.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Sales_OutstandingReceipts_Report_USP_Sales_Outstanding_Receipt_Report", ds.Tables(0)))
            rview2.ReportViewer1.LocalReport.SetParameters(reportParameters)

            rview2.ShowInTaskbar = True
            rview2.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rview2.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rview2.ReportViewer1.ZoomPercent = 100
            rview2.ReportViewer1.RefreshReport()
            rview2.Show()

        Catch ex As Exception
            ' Any failure ends the routine after showing its message. Nothing is rethrown, so
            ' callers cannot tell success from failure.
            MsgBox(ex.Message)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Loads the statement of account into GridCusSOA and the total boxes instead of a report. A
    ''' customer and a branch must be chosen first. Every empty result clears the grid and totals so
    ''' stale figures are not left on screen.
    ''' </summary>
    Private Function LoadCustomerStatementAccount()
        Dim Strsql As String
        Dim strReturn As String
        Dim xmldoc As XmlDocument
        Dim objService As WovenServ.WovenService
        Dim param(0) As WovenServ.SqlParameter
        Dim ds As New DataSet

        Try
            xmldoc = New XmlDocument()
            objService = New WovenServ.WovenService
            ds = New DataSet

            ' Stops before any service call when no customer is selected, and returns focus to the
            ' customer box.
            If Val(TextBoxCustomer.Tag) = 0 Then
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                TextBoxCustomer.Focus()
                Exit Function
            End If

            If Trim(txtBranchName.Text) = "" Then
                MsgBox("Please Select The Branch Name", MsgBoxStyle.Information, Me.Text)
                txtBranchName.Focus()
                Exit Function
            End If
            Dim ParamCustomerId As New WovenServ.SqlParameter()
            Dim ParamCId As New WovenServ.SqlParameter()
            Dim ParamType As New WovenServ.SqlParameter()
            Dim ParamFromDt As New WovenServ.SqlParameter()
            Dim ParamToDt As New WovenServ.SqlParameter()
            Dim ParamCompanyId As New WovenServ.SqlParameter()
            Dim ParamBranchId As New WovenServ.SqlParameter()

            Dim ds1 As New DataSet


            ParamCId.ParameterName = "@Company_Id"
            ParamCId.DbType = DbType.Int64
            ParamCId.Value = Val(TextBoxCompany.Tag)
            param(0) = ParamCId

            Strsql = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            ds1 = GetDataSet(Strsql)

            If (ds1 Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItemsCUSSOA()
                Exit Function
            End If

            If ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItemsCUSSOA()
                Exit Function
            End If

            If ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItemsCUSSOA()
                Exit Function
            End If

            ' This address has no GSTIN part, unlike the two report routines, and it overwrites
            ' the shared companyAddress field.
            companyAddress = Trim(ds1.Tables(0).Rows(0).Item("Address1")) & "," & Trim(ds1.Tables(0).Rows(0).Item("Address2")) & "," & Trim(ds1.Tables(0).Rows(0).Item("City")) & " - " & Trim(ds1.Tables(0).Rows(0).Item("Zip_Code"))

            ParamCustomerId.ParameterName = "@Customer_Id"
            ParamCustomerId.DbType = DbType.Int64
            ParamCustomerId.Value = Val(TextBoxCustomer.Tag)

            ParamType.ParameterName = "@Type"
            ParamType.DbType = DbType.String
            ParamType.Value = Trim(ReportType)

            ParamFromDt.ParameterName = "@FromDt"
            ParamFromDt.DbType = DbType.String
            ' Both dates go to the procedure as strings produced by DtToYMD rather than as
            ' date-typed parameters.
            ParamFromDt.Value = Trim(DtToYMD(DateTimePickerFromDate.Value))

            ParamToDt.ParameterName = "@ToDt"
            ParamToDt.DbType = DbType.String
            ParamToDt.Value = Trim(DtToYMD(DateTimePickerToDate.Value))


            ParamCompanyId.ParameterName = "@CompanyId"
            ParamCompanyId.DbType = DbType.Int64
            ' The company filter here comes from gblCompId, while the header call above used
            ' TextBoxCompany.Tag.
            ParamCompanyId.Value = Val(gblCompId)


            ParamBranchId.ParameterName = "@BranchId"
            ParamBranchId.DbType = DbType.Int64
            ' The branch comes from the branch text box's tag. CustomerStatementAccount uses
            ' gblBranchId instead.
            ParamBranchId.Value = Val(txtBranchName.Tag)


            ' The six parameters are sent in the order customer, type, from-date, to-date,
            ' company, branch. Both procedures below receive the same list.
            ReDim param(5)
            param(0) = ParamCustomerId
            param(1) = ParamType
            param(2) = ParamFromDt
            param(3) = ParamToDt
            param(4) = ParamCompanyId
            param(5) = ParamBranchId

            ' The summary option runs the summary procedure. Any other state runs the _Dtl
            ' procedure, and both are read the same way below.
            If RbtSummary.Checked = True Then
                Strsql = objService.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", param).OuterXml
            Else
                Strsql = objService.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report_Dtl", param).OuterXml
            End If

            ds = GetDataSet(Strsql)

            If (ds Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItemsCUSSOA()
                Exit Function
            End If

            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItemsCUSSOA()
                Exit Function
            End If

            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                clearItemsCUSSOA()
                Exit Function
            End If

            ' Totals are zeroed before the loop so amounts from an earlier run are not added in.
            CreditT = 0.0
            DebitT = 0.0
            CBT = 0.0

            With GridCusSOA
                ' The grid is sized to the row count. Spread rows start at 1, so data row i goes
                ' to grid row i + 1.
                .MaxRows = ds.Tables(0).Rows.Count

                For i As Integer = 0 To GridCusSOA.MaxRows - 1
                    .Row = i + 1
                    .Col = 1
                    .Text = Trim(ds.Tables(0).Rows(i)("Voucher_No"))

                    .CellTag = Val(ds.Tables(0).Rows(i)("Voucher_Id"))



                    .Col = 2
                    .Text = Trim(ds.Tables(0).Rows(i)("Voucher_Date"))

                    .Col = 3
                    .Text = Trim(ds.Tables(0).Rows(i)("Narration"))
                    .CellTag = Trim(ds.Tables(0).Rows(i)("VoucherType"))

                    .Col = 4
                    .Text = Format(Val(ds.Tables(0).Rows(i)("Debit")), "#0.00")
                    ' Each debit is formatted to two decimals and that text is added back to the
                    ' total, so the total sums the rounded amounts. Debits of 100 and 50.5 give
                    ' DebitT = 150.5.
                    DebitT = DebitT + Format(Val(ds.Tables(0).Rows(i)("Debit")), "#0.00")

                    .Col = 5
                    .Text = Format(Val(ds.Tables(0).Rows(i)("credit")), "#0.00")
                    CreditT = CreditT + Format(Val(ds.Tables(0).Rows(i)("credit")), "#0.00")

                Next
            End With

            txtCreditT.Text = Val(CreditT)
            ' The total is written as a number, then parsed and reformatted with thousand
            ' separators and two decimals, e.g. 1234.5 becomes "1,234.50".
            txtCreditT.Text = String.Format("{0:#,##0.00}", Double.Parse(txtCreditT.Text))


            txtDebitT.Text = Val(DebitT)
            txtDebitT.Text = String.Format("{0:#,##0.00}", Double.Parse(txtDebitT.Text))

            ' The closing balance is debit minus credit. Debits of 150.5 and credits of 200 give
            ' -49.5, shown as "-49.50".
            CBT = Val(DebitT) - Val(CreditT)
            txtCB.Text = Val(CBT)
            txtCB.Text = String.Format("{0:#,##0.00}", Double.Parse(txtCB.Text))

            ' The fields are zeroed again after display. The shown totals live only in the text
            ' boxes, not in CreditT, DebitT or CBT.
            CreditT = 0.0
            DebitT = 0.0
            CBT = 0.0

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Empties the grid by setting MaxRows to 0, then restores COLTaxableAmt blank rows. It also
    ''' clears the running totals and the three total boxes.
    ''' </summary>
    Sub clearItemsCUSSOA()
        With GridCusSOA
            .MaxRows = 0
            .MaxRows = COLTaxableAmt
            CBT = 0.0
            DebitT = 0.0
            CreditT = 0.0
            txtCreditT.Text = ""
            txtDebitT.Text = ""
            txtCB.Text = ""

        End With
    End Sub

    ''' <summary>
    ''' Shows the statement of account as an RDLC report using the same six procedure parameters as
    ''' LoadCustomerStatementAccount. It does not check for a branch; the branch comes from
    ''' gblBranchId. Empty results only show a message and do not touch the grid.
    ''' </summary>
    Private Function CustomerStatementAccount()
        Dim Strsql As String
        Dim strReturn As String
        Dim xmldoc As XmlDocument
        Dim objService As WovenServ.WovenService
        Dim param(0) As WovenServ.SqlParameter
        Dim ds As New DataSet

        Try
            xmldoc = New XmlDocument()
            objService = New WovenServ.WovenService
            ds = New DataSet

            If Val(TextBoxCustomer.Tag) = 0 Then
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                TextBoxCustomer.Focus()
                Exit Function
            End If


            Dim ParamCustomerId As New WovenServ.SqlParameter()
            Dim ParamCId As New WovenServ.SqlParameter()
            Dim ParamType As New WovenServ.SqlParameter()
            Dim ParamFromDt As New WovenServ.SqlParameter()
            Dim ParamToDt As New WovenServ.SqlParameter()
            Dim ParamCompanyId As New WovenServ.SqlParameter()
            Dim ParamBranchId As New WovenServ.SqlParameter()

            Dim ds1 As New DataSet


            ParamCId.ParameterName = "@Company_Id"
            ParamCId.DbType = DbType.Int64
            ParamCId.Value = Val(TextBoxCompany.Tag)
            param(0) = ParamCId

            Strsql = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            ds1 = GetDataSet(Strsql)

            If (ds1 Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            companyAddress = Trim(ds1.Tables(0).Rows(0).Item("Address1")) & "," & Trim(ds1.Tables(0).Rows(0).Item("Address2")) & "," & Trim(ds1.Tables(0).Rows(0).Item("City")) & " - " & Trim(ds1.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN: " & Trim(ds1.Tables(0).Rows(0).Item("TNGST"))

            ParamCustomerId.ParameterName = "@Customer_Id"
            ParamCustomerId.DbType = DbType.Int64
            ParamCustomerId.Value = Val(TextBoxCustomer.Tag)

            ParamType.ParameterName = "@Type"
            ParamType.DbType = DbType.String
            ParamType.Value = Trim(ReportType)

            ParamFromDt.ParameterName = "@FromDt"
            ParamFromDt.DbType = DbType.String
            ParamFromDt.Value = Trim(DtToYMD(DateTimePickerFromDate.Value))

            ParamToDt.ParameterName = "@ToDt"
            ParamToDt.DbType = DbType.String
            ParamToDt.Value = Trim(DtToYMD(DateTimePickerToDate.Value))


            ParamCompanyId.ParameterName = "@CompanyId"
            ParamCompanyId.DbType = DbType.Int64
            ParamCompanyId.Value = Val(gblCompId)


            ParamBranchId.ParameterName = "@BranchId"
            ParamBranchId.DbType = DbType.Int64
            ParamBranchId.Value = Val(gblBranchId)


            ReDim param(5)
            param(0) = ParamCustomerId
            param(1) = ParamType
            param(2) = ParamFromDt
            param(3) = ParamToDt
            param(4) = ParamCompanyId
            param(5) = ParamBranchId

            If RbtSummary.Checked = True Then
                Strsql = objService.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", param).OuterXml
            Else
                Strsql = objService.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report_Dtl", param).OuterXml
            End If

            ds = GetDataSet(Strsql)

            If (ds Is Nothing) Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.OkOnly)
                Exit Function
            End If

            Dim rview2 As New frmRDLCReportViewer
            Dim reppath As String
            reppath = Application.StartupPath & "\RDLC\StatementOfAccountForTheCustomerReport.rdlc"
            rview2.ReportViewer1.LocalReport.ReportPath = reppath

            Dim reportParameter1 As New ReportParameter
            reportParameter1.Name = "CompanyName"
            ' The report header takes the company name from gblCompDet, while
            ' CustomerOutstanding_Report uses the company text box.
            reportParameter1.Values.Add(Trim(gblCompDet.Company))

            Dim reportParameter2 As New ReportParameter
            reportParameter2.Name = "CompanyAddress"
            reportParameter2.Values.Add(Trim(companyAddress))

            Dim reportParameter3 As New ReportParameter
            reportParameter3.Name = "ReportHeading"
            reportParameter3.Values.Add("Statement of Account For The Customer : " & Trim(TextBoxCustomer.Text))

            Dim reportParameter4 As New ReportParameter
            reportParameter4.Name = "date"
            ' The date range follows the same rule as the outstanding report: in single-date mode
            ' (index 1) the from-date appears at both ends.
            reportParameter4.Values.Add(" Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))


            Dim reportParameters As New List(Of ReportParameter)()
            reportParameters.Add(reportParameter1)
            reportParameters.Add(reportParameter2)
            reportParameters.Add(reportParameter3)
            reportParameters.Add(reportParameter4)


            ' The same data source name is used whether the summary or the detail procedure
            ' produced the rows.
            rview2.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("StatementOfAccount_For_TheCustomer_USP_StatementOfAccount_Customer_Report", ds.Tables(0)))

            rview2.ReportViewer1.LocalReport.SetParameters(reportParameters)

            rview2.ShowInTaskbar = True
            rview2.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rview2.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rview2.ReportViewer1.ZoomPercent = 100
            rview2.ReportViewer1.RefreshReport()
            rview2.Show()

        Catch ex As Exception
            ' Errors end the routine with a message box. No viewer is shown and nothing is
            ' returned to the caller.
            MsgBox(ex.Message)
        Finally
        End Try
    End Function

End Class
End Namespace
