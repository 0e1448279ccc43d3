' Builds and shows three RDLC reports from stored-procedure results: payment receipt details,
' customer outstanding receipts, and a customer statement of account. Each report first reads the
' company header for the company id in TextBoxCompany.Tag. It keeps a formatted address in the
' form's companyAddress field, then runs the report procedure through the WovenService wrapper and
' turns the returned XML back into a DataSet with GetDataSet. If no dataset, table or row comes
' back, it stops with a message. Otherwise it fills ReportParameters from the form's controls,
' binds the tables to a new frmRDLCReportViewer and shows it. Filter strings come from Condition,
' keyed by report name.
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Interop
Imports ELMEVEX.GlobalClass
Namespace ELMEVEX
Partial Public Class FormEInvoiceLogDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a return type, so it returns Nothing on every path. The order matters: the
    ''' company header is needed for the address parameter, and SalesBillNo must be filled on every
    ''' row before the table is bound.
    ''' </summary>
    Private Function PaymentReceiptDetails_Report()
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim WoodenServ As New WovenServ.WovenService
            ' The one-slot size does not matter, because each call below assigns a new array sized
            ' to its own parameters.
            Dim prmArray(0) As WovenServ.SqlParameter
            Dim strDocument As String
            Dim DsReport As New DataSet
            Dim SqlprmStrCond As New WovenServ.SqlParameter
            Dim SqlprmCompID As New WovenServ.SqlParameter

            Dim dsCheck As New DataSet
            Dim I As Int32

            SqlprmCompID.ParameterName = "@Company_Id"
            SqlprmCompID.DbType = WovenServ.DbType.Int64
            ' Val returns 0 for a Tag with no leading number, so the header lookup then runs with
            ' company id 0 and usually ends in the no-records message.
            SqlprmCompID.Value = Val(Me.TextBoxCompany.Tag)

            prmArray = New WovenServ.SqlParameter() {SqlprmCompID}
            strDocument = WoodenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmArray).OuterXml
            ' The three guards treat a null dataset, a dataset with no tables and an empty first
            ' table the same way, since each means there is no header row to read.
            dsCheck = GetDataSet(strDocument, "")

            If (dsCheck Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If dsCheck.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (dsCheck.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Example: Address1 "A1 ", Address2 "A2", City "C", Zip_Code "Z" give "A1,A2,C - Z". A
            ' DBNull in any of these columns cannot convert to String, so the exception is shown
            ' by the Catch below.
            Me.companyAddress = (Trim(dsCheck.Tables(0).Rows(0).Item("Address1")) & ",") & Trim(dsCheck.Tables(0).Rows(0).Item("Address2")) & "," & Trim(dsCheck.Tables(0).Rows(0).Item("City")) & " - " & Trim(dsCheck.Tables(0).Rows(0).Item("Zip_Code"))

            SqlprmStrCond.ParameterName = "@StrCond"
            SqlprmStrCond.DbType = WovenServ.DbType.String
            ' This uses the same Condition key as RetSalesBillNo_PaymentReceiptDetails_Report, so
            ' the detail rows and the bill-number lookup are filtered alike.
            SqlprmStrCond.Value = Condition("PaymentReceiptDetails")

            ' The company id parameter object from the header call is reused here as the second
            ' parameter.
            prmArray = New WovenServ.SqlParameter() {SqlprmStrCond, SqlprmCompID}
            strDocument = WoodenServ.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", prmArray).OuterXml
            DsReport = GetDataSet(strDocument, "")

            If (DsReport Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DsReport.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (DsReport.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Each row costs one more service call, because the helper fetches the whole
            ' bill-number set every time and filters it locally. If that set is empty, the helper
            ' shows a message for each row and returns Nothing, which Trim turns into an empty
            ' string.
            For I = 0 To (DsReport.Tables(0).Rows.Count - 1)
                ' Val returns a Double, so CInt converts it before the helper's Integer parameter
                ' takes it. The table must already have a SalesBillNo column, or the assignment
                ' throws.
                DsReport.Tables(0).Rows(I).Item("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(CInt(Val(DsReport.Tables(0).Rows(I).Item("Payment_Receipt_Id")))))
            Next
            ' Marks the edited rows as unchanged. The new SalesBillNo values remain as current
            ' values for the report to read.
            DsReport.AcceptChanges()

            Dim RptViewer As New frmRDLCReportViewer
            ' The layout file is loaded from an RDLC folder under the executable's startup
            ' directory.
            Dim ReportPath As String = Application.StartupPath & "\RDLC\PaymentReceiptDetails.rdlc"
            RptViewer.ReportViewer1.LocalReport.ReportPath = ReportPath

            Dim ReportCompName As New ReportParameter
            ReportCompName.Name = "CompanyName"
            ReportCompName.Values.Add(Trim(Me.TextBoxCompany.Text))

            Dim ReportCompAddress As New ReportParameter
            ReportCompAddress.Name = "CompanyAddress"
            ReportCompAddress.Values.Add(Trim(companyAddress))

            Dim ReportingHead As New ReportParameter
            ReportingHead.Name = "ReportHeading"
            ' With from-picker text D1 and to-picker text D2, SelectedIndex 1 gives "... Between
            ' D1  and  D1" (a single day), and any other index gives "... Between  D1  and  D2".
            ReportingHead.Values.Add("Payment Receipt Details Between  " & Trim(Me.DateTimePickerFromDate.Text) & "  and  " & IIf(Me.ComboBoxDateType.SelectedIndex = 1, Trim(Me.DateTimePickerFromDate.Text), Trim(Me.DateTimePickerToDate.Text)))

            Dim CustomerName As New ReportParameter
            CustomerName.Name = "CustomerName"
            ' When no customer is selected (Tag 0), a single space is passed, so the parameter
            ' still gets a value and the header line shows blank.
            If (Val(Me.TextBoxCustomer.Tag)) = 0 Then
                CustomerName.Values.Add(" ")
            Else
                CustomerName.Values.Add(" For the Customer : " & Trim(Me.TextBoxCustomer.Text))
            End If


            ' Each name added here must match a parameter declared in PaymentReceiptDetails.rdlc,
            ' or SetParameters fails and the Catch shows the error.
            Dim MyReportParameters As New List(Of ReportParameter)()
            MyReportParameters.Add(ReportCompName)
            MyReportParameters.Add(ReportCompAddress)
            MyReportParameters.Add(ReportingHead)
            MyReportParameters.Add(CustomerName)


            ' Only table 0 is bound, under the dataset name the layout expects for this procedure.
            RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", DsReport.Tables(0)))
            RptViewer.ReportViewer1.LocalReport.SetParameters(MyReportParameters)

            RptViewer.ShowInTaskbar = True
            RptViewer.ReportViewer1.ZoomMode = ZoomMode.Percent
            RptViewer.ReportViewer1.ZoomPercent = 100
            RptViewer.ReportViewer1.RefreshReport()
            ' Show is non-modal, so this function returns at once while the viewer stays open with
            ' its own data.
            RptViewer.Show()
        Catch Excp As Exception
            ' This also catches exceptions rethrown by the bill-number helper during the row loop,
            ' so they end up as a message box here.
            MsgBox(Excp.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns the comma-separated sales bill numbers linked to one payment receipt. It returns
    ''' Nothing after showing a message when the lookup is empty; an exception is passed to the caller.
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(ByVal PaymentReceiptId As Integer) As String
        ' The procedure gets only the shared filter, not the receipt id. The id is applied
        ' afterwards with DataTable.Select. Example: rows (5,"B1"), (5,"B2") and (7,"B3") with id
        ' 5 give "B1,B2".
        Try

            Dim xmlDoc As New Xml.XmlDocument
            Dim WoodenServ As New WovenServ.WovenService
            Dim prmArray(0) As WovenServ.SqlParameter
            Dim strDocument As String
            Dim DsReport As New DataSet
            Dim SqlprmStrCond As New WovenServ.SqlParameter
            Dim I As Integer
            Dim Str As String = ""
            Dim dr() As DataRow

            SqlprmStrCond.ParameterName = "@StrCond"
            SqlprmStrCond.DbType = WovenServ.DbType.String
            SqlprmStrCond.Value = Condition("PaymentReceiptDetails")


            prmArray = New WovenServ.SqlParameter() {SqlprmStrCond}
            strDocument = WoodenServ.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", prmArray).OuterXml
            DsReport = GetDataSet(strDocument, "")

            If (DsReport Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DsReport.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (DsReport.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' The id is compared as a quoted literal, which the DataTable expression engine
            ' converts to the column's type before comparing.
            dr = DsReport.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")
            For I = 0 To dr.Length - 1

                Str = Str & Trim(dr(I).Item("SalesBillNo")) & ","

            Next
            ' Removes the trailing comma. When no row matches, Str stays empty and an empty string
            ' is returned, not Nothing.
            If Str.Length > 0 Then Str = Microsoft.VisualBasic.Left(Str, Str.Length - 1)

            Return Str

        Catch Excp As Exception
            ' A bare Throw keeps the original stack trace for the caller's Catch.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Shows either a per-customer ledger or an all-customer summary, depending on whether
    ''' TextBoxCustomer.Tag holds a non-zero id. The procedure, layout file and data source names
    ''' all follow that same test. It also prepares mail details for the viewer.
    ''' </summary>
    Private Function CustomerOutstanding_Report()
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim WoodenServ As New WovenServ.WovenService
            Dim prmArray(0) As WovenServ.SqlParameter
            Dim strDocument As String
            Dim DsReport As New DataSet
            Dim SqlprmStrCond As New WovenServ.SqlParameter
            Dim SqlprmStrCon As New WovenServ.SqlParameter
            Dim SqlprmCompId As New WovenServ.SqlParameter
            Dim sqlprmLedgerId As New WovenServ.SqlParameter

            Dim dsCheck As New DataSet
            Dim DsPassData As New DataSet

            SqlprmCompId.ParameterName = "@Company_Id"
            SqlprmCompId.DbType = WovenServ.DbType.Int64
            SqlprmCompId.Value = Val(Me.TextBoxCompany.Tag)

            prmArray = New WovenServ.SqlParameter() {SqlprmCompId}
            strDocument = WoodenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmArray).OuterXml
            dsCheck = GetDataSet(strDocument, "")

            If (dsCheck Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If dsCheck.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (dsCheck.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Same address format as the other reports, with ", GSTIN : " and the TNGST column
            ' added at the end.
            Me.companyAddress = (Trim(dsCheck.Tables(0).Rows(0).Item("Address1")) & ",") & Trim(dsCheck.Tables(0).Rows(0).Item("Address2")) & "," & Trim(dsCheck.Tables(0).Rows(0).Item("City")) & " - " & Trim(dsCheck.Tables(0).Rows(0).Item("Zip_Code")) & ", GSTIN : " & Trim(dsCheck.Tables(0).Rows(0).Item("TNGST"))


            SqlprmStrCond.ParameterName = "@StrCond"
            SqlprmStrCond.DbType = WovenServ.DbType.String
            ' Two filters are built from different Condition keys, and both are sent to whichever
            ' procedure runs.
            SqlprmStrCond.Value = Condition("CustomerOutstandingReceipts")

            SqlprmStrCon.ParameterName = "@StrCon"
            SqlprmStrCon.DbType = WovenServ.DbType.String
            SqlprmStrCon.Value = Condition("CustomerOutstandingReceiptsLEDGER")

            ' Both branches pass the same three parameters. Only the procedure name differs.
            If Val(Me.TextBoxCustomer.Tag) <> 0 Then
                prmArray = New WovenServ.SqlParameter() {SqlprmStrCond, SqlprmStrCon, SqlprmCompId}
                strDocument = WoodenServ.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print ", prmArray).OuterXml
            Else
                prmArray = New WovenServ.SqlParameter() {SqlprmStrCond, SqlprmStrCon, SqlprmCompId}
                strDocument = WoodenServ.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_total ", prmArray).OuterXml
            End If

            DsReport = GetDataSet(strDocument, "")

            If (DsReport Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DsReport.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (DsReport.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RptViewer As New frmRDLCReportViewer
            ' The mail icon is shown only for this report. MailSubject, FileType and Tomail are
            ' set below, before Show.
            RptViewer.picMail.Visible = True
            Dim ReportPath As String
            ' This repeats the Tag test used to choose the procedure, so the layout always matches
            ' the result shape of the procedure that ran.
            If Val(Me.TextBoxCustomer.Tag) <> 0 Then
                ReportPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReportLedger.rdlc"
            Else
                ReportPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReportLedgersummary.rdlc"
            End If

            RptViewer.ReportViewer1.LocalReport.ReportPath = ReportPath

            Dim ReportCompName As New ReportParameter
            ReportCompName.Name = "CompanyName"
            ReportCompName.Values.Add(Trim(Me.TextBoxCompany.Text))

            Dim ReportCompAddress As New ReportParameter
            ReportCompAddress.Name = "CompanyAddress"
            ReportCompAddress.Values.Add(Trim(companyAddress))

            Dim ReportingHead As New ReportParameter
            ReportingHead.Name = "ReportHeading"
            ReportingHead.Values.Add("Outstanding Receipts Between  " & Trim(Me.DateTimePickerFromDate.Text) & "  and  " & IIf(Me.ComboBoxDateType.SelectedIndex = 1, Trim(Me.DateTimePickerFromDate.Text), Trim(Me.DateTimePickerToDate.Text)))

            Dim CustomerName As New ReportParameter
            CustomerName.Name = "CustomerName"
            If (Val(Me.TextBoxCustomer.Tag)) = 0 Then
                CustomerName.Values.Add(" ")
            Else
                CustomerName.Values.Add(" For the Customer :" & Trim(Me.TextBoxCustomer.Text))
            End If

            Dim Delaydaysreq As New ReportParameter
            Delaydaysreq.Name = "NegativeDelaydaysreq"
            ' Passes the form's NegativeDelaydaysreq member straight to the report parameter of
            ' the same name.
            Delaydaysreq.Values.Add(Me.NegativeDelaydaysreq)

            sqlprmLedgerId.ParameterName = "@LedgerId"
            sqlprmLedgerId.DbType = WovenServ.DbType.Int64
            ' With no customer selected, this is 0 and the ledger lookup still runs. Tomail is
            ' then set only if that lookup returns a row.
            sqlprmLedgerId.Value = Val(Me.TextBoxCustomer.Tag)

            ' Unlike the report heading, the subject always uses the to-date picker, whatever
            ' ComboBoxDateType says.
            RptViewer.MailSubject = "Outstanding for the Customer :" + Me.TextBoxCustomer.Text + "  Date Between  " & Trim(Me.DateTimePickerFromDate.Text) & "  and  " & Trim(Me.DateTimePickerToDate.Text)
            RptViewer.FileType = "Customer"
            RptViewer.BodyContent = "Dear Sir/Madam                                                                                                                      Please find the below attachment                                                                                      Thank You"

            prmArray = New WovenServ.SqlParameter() {sqlprmLedgerId}
            ' Fetches the customer's ledger record, which supplies the recipient address for the
            ' viewer's mail action.
            strDocument = WoodenServ.FillDatasetFromProcedure("Usp_GetLedgerDetails", prmArray).OuterXml
            DsPassData = GetDataSet(strDocument, "")

            ' Only the first row's EmailId is used, and only when at least one row came back.
            If DsPassData IsNot Nothing AndAlso DsPassData.Tables.Count <> 0 AndAlso DsPassData.Tables(0).Rows.Count <> 0 Then
                RptViewer.Tomail = DsPassData.Tables(0).Rows(0).Item("EmailId")
            End If

            Dim MyReportParameters As New List(Of ReportParameter)()
            MyReportParameters.Add(ReportCompName)
            MyReportParameters.Add(ReportCompAddress)
            MyReportParameters.Add(ReportingHead)
            MyReportParameters.Add(CustomerName)
            MyReportParameters.Add(Delaydaysreq)


            ' The names in ReportDataSource must match the dataset names declared in the RDLC
            ' exactly, or the report cannot bind. The ledger report takes table 0, and also
            ' tables 2 and 1 when more than two tables come back.
            If Val(Me.TextBoxCustomer.Tag) <> 0 Then
                RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("salesoutstandingreceiptledgerssssss_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", DsReport.Tables(0)))
                ' Tables(2) is read only after the count check.
                If DsReport.Tables.Count > 2 Then
                    RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("salesoutregreportnews_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", DsReport.Tables(2)))
                    RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DataSet1_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", DsReport.Tables(1)))
                End If
            Else
                ' The summary layout binds only table 0, under the name its dataset declares.
                RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("salesOutstandingSummarytotal_Usp_sales_outstanding_receipt_report_total", DsReport.Tables(0)))

            End If
            RptViewer.ReportViewer1.LocalReport.SetParameters(MyReportParameters)

            RptViewer.ShowInTaskbar = True
            ' Print layout with page-width zoom is used here. The other two reports open in normal
            ' view at 100 percent.
            RptViewer.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            RptViewer.ReportViewer1.ZoomMode = ZoomMode.PageWidth
            RptViewer.ReportViewer1.ZoomPercent = 100
            RptViewer.ReportViewer1.RefreshReport()
            RptViewer.Show()
        Catch Excp As Exception
            MsgBox(Excp.Message)
        End Try
    End Function
    ''' <summary>
    ''' Declared without a return type, like the other report functions. A customer must be
    ''' selected, and this is checked before any service call is made.
    ''' </summary>
    Private Function CustomerStatementAccount()
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim WoodenServ As New WovenServ.WovenService
            Dim prmArray(0) As WovenServ.SqlParameter
            Dim strDocument As String
            Dim DsReport As New DataSet

            If Val(Me.TextBoxCustomer.Tag) = 0 Then
                ' The function shows the shared select-customer message, moves focus to the
                ' customer box and exits without querying anything.
                MsgBox(TBSMODCommon.Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                Me.TextBoxCustomer.Focus()
                Exit Function
            End If

            Dim SqlprmCustomerId As New WovenServ.SqlParameter
            Dim SqlprmCompId As New WovenServ.SqlParameter

            Dim SqlprmType As New WovenServ.SqlParameter
            Dim SqlprmFromDt As New WovenServ.SqlParameter
            Dim SqlprmToDt As New WovenServ.SqlParameter
            Dim SqlprmCompanyId As New WovenServ.SqlParameter
            Dim SqlprmBranchId As New WovenServ.SqlParameter

            Dim dsCheck As New DataSet

            SqlprmCompId.ParameterName = "@Company_Id"
            SqlprmCompId.DbType = WovenServ.DbType.Int64
            SqlprmCompId.Value = Val(Me.TextBoxCompany.Tag)

            prmArray = New WovenServ.SqlParameter() {SqlprmCompId}
            strDocument = WoodenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmArray).OuterXml
            dsCheck = GetDataSet(strDocument, "")

            If (dsCheck Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If dsCheck.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (dsCheck.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Same address format as the payment receipt report, without the GSTIN part.
            Me.companyAddress = (Trim(dsCheck.Tables(0).Rows(0).Item("Address1")) & ",") & Trim(dsCheck.Tables(0).Rows(0).Item("Address2")) & "," & Trim(dsCheck.Tables(0).Rows(0).Item("City")) & " - " & Trim(dsCheck.Tables(0).Rows(0).Item("Zip_Code"))

            SqlprmCustomerId.ParameterName = "@Customer_Id"
            SqlprmCustomerId.DbType = WovenServ.DbType.Int64
            SqlprmCustomerId.Value = Val(Me.TextBoxCustomer.Tag)

            SqlprmType.ParameterName = "@Type"
            SqlprmType.DbType = WovenServ.DbType.String
            ' The report type comes from the shared CommonMessages.ReportType value, not from a
            ' control on this form.
            SqlprmType.Value = Trim(CommonMessages.ReportType)

            SqlprmFromDt.ParameterName = "@FromDt"
            SqlprmFromDt.DbType = WovenServ.DbType.String
            ' Both dates are sent as text produced by DtToYMD, typed String, so the procedure
            ' receives strings rather than date values.
            SqlprmFromDt.Value = Trim(DtToYMD(Me.DateTimePickerFromDate.Value))

            SqlprmToDt.ParameterName = "@ToDt"
            SqlprmToDt.DbType = WovenServ.DbType.String
            SqlprmToDt.Value = Trim(DtToYMD(Me.DateTimePickerToDate.Value))

            SqlprmCompanyId.ParameterName = "@CompanyId"
            SqlprmCompanyId.DbType = WovenServ.DbType.Int64
            ' These come from the global company and branch ids. They are separate from the
            ' @Company_Id above, which is read from TextBoxCompany.Tag and used only for the
            ' header.
            SqlprmCompanyId.Value = Val(gblCompId)

            SqlprmBranchId.ParameterName = "@BranchId"
            SqlprmBranchId.DbType = WovenServ.DbType.Int64
            SqlprmBranchId.Value = Val(gblBranchId)

            prmArray = New WovenServ.SqlParameter() {SqlprmCustomerId, SqlprmType, SqlprmFromDt, SqlprmToDt, SqlprmCompanyId, SqlprmBranchId}
            ' The summary option chooses the summary procedure, otherwise the detail one. Both
            ' results are bound below to the same layout under the same data source name.
            If Me.RbtSummary.Checked = True Then
                strDocument = WoodenServ.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", prmArray).OuterXml
            Else
                strDocument = WoodenServ.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report_Dtl", prmArray).OuterXml
            End If
            DsReport = GetDataSet(strDocument, "")

            If (DsReport Is Nothing) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DsReport.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If (DsReport.Tables(0).Rows.Count = 0) Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RptViewer As New frmRDLCReportViewer
            Dim ReportPath As String = Application.StartupPath & "\RDLC\StatementOfAccountForTheCustomerReport.rdlc"
            RptViewer.ReportViewer1.LocalReport.ReportPath = ReportPath

            Dim ReportCompName As New ReportParameter
            ReportCompName.Name = "CompanyName"
            ' The company name comes from the global company details here, while the other two
            ' reports use TextBoxCompany.Text.
            ReportCompName.Values.Add(Trim(gblCompDet.Company))

            Dim ReportCompAddress As New ReportParameter
            ReportCompAddress.Name = "CompanyAddress"
            ReportCompAddress.Values.Add(Trim(companyAddress))

            Dim ReportingHead As New ReportParameter
            ReportingHead.Name = "ReportHeading"
            ReportingHead.Values.Add("Statement of Account For The Customer : " & Trim(Me.TextBoxCustomer.Text))

            Dim ReportingDate As New ReportParameter
            ReportingDate.Name = "date"
            ' The date range goes into a separate parameter named "date", using the same
            ' single-day rule for SelectedIndex 1 as the other headings.
            ReportingDate.Values.Add(" Between  " & Trim(Me.DateTimePickerFromDate.Text) & "  and  " & IIf(Me.ComboBoxDateType.SelectedIndex = 1, Trim(Me.DateTimePickerFromDate.Text), Trim(Me.DateTimePickerToDate.Text)))


            Dim MyReportParameters As New List(Of ReportParameter)()
            MyReportParameters.Add(ReportCompName)
            MyReportParameters.Add(ReportCompAddress)
            MyReportParameters.Add(ReportingHead)
            MyReportParameters.Add(ReportingDate)


            RptViewer.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("StatementOfAccount_For_TheCustomer_USP_StatementOfAccount_Customer_Report", DsReport.Tables(0)))
            RptViewer.ReportViewer1.LocalReport.SetParameters(MyReportParameters)

            RptViewer.ShowInTaskbar = True
            RptViewer.ReportViewer1.ZoomMode = ZoomMode.Percent
            RptViewer.ReportViewer1.ZoomPercent = 100
            RptViewer.ReportViewer1.RefreshReport()
            ' Non-modal, like the other reports. Any exception before this point shows only its
            ' message and leaves no viewer open.
            RptViewer.Show()
        Catch Excp As Exception
            MsgBox(Excp.Message)
        End Try
    End Function

End Class
End Namespace
