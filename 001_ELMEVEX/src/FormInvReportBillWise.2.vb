' Builds three customer receipt reports for the bill-wise form and opens each one in a new
' frmRDLCReportViewer window. Each report method first loads the company header with the company
' id held in TextBoxCompany.Tag and stores the formatted address in the form-level companyAddress.
' It then runs a report procedure filtered by the string from Condition and binds the results to
' an RDLC file under the application's RDLC folder. Report parameters come from the form's text
' boxes, date pickers and date-type combo. The payment receipt report also calls
' RetSalesBillNo_PaymentReceiptDetails_Report once per row to fill in bill numbers.
#Region " Imports"
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms

#End Region

Namespace ELMEVEX
Partial Public Class FormInvReportBillWise
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the outstanding receipts summary. The company header query must run before the report
    ''' query because companyAddress is read when the parameters are built. Any empty result (no
    ''' dataset, no table or no rows) shows a message and exits with Nothing, so no viewer window
    ''' opens.
    ''' </summary>
    Private Function CustomerOutstanding_Summary_Report()
        Try
            Dim StrAns, Cond As String
            Dim XmlDoc As New System.Xml.XmlDocument
            Dim objData As New WovenServ.WovenService
            Dim Param() As WovenServ.SqlParameter
            Dim Das As New DataSet
            Dim P_StrgSelect As New WovenServ.SqlParameter
            Dim P_StrgCompanyId As New WovenServ.SqlParameter
            Dim Customer As String

            Dim Ds As New DataSet

            ' This company id parameter is built once and reused in the second call's array, so
            ' the header and the report rows refer to the same company.
            P_StrgCompanyId.ParameterName = "@Company_Id"
            P_StrgCompanyId.DbType = WovenServ.DbType.Int64
            P_StrgCompanyId.Value = Val(TextBoxCompany.Tag)
            Param = New WovenServ.SqlParameter() {P_StrgCompanyId}
            StrAns = objData.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            Ds = GetDataSet(StrAns, "")
            ' The three nested tests treat a missing dataset, a dataset with no tables and a first
            ' table with no rows alike, and each one stops the report.
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' The header comes from the first row. For example, Address1 "A", Address2 "B", City
            ' "C" and Zip "12345" give "A,B,C - 12345". A null column gives an empty part.
            companyAddress = Trim(Ds.Tables(0).Rows(0).Item("Address1").ToString()) & "," & Trim(Ds.Tables(0).Rows(0).Item("Address2").ToString()) & "," & Trim(Ds.Tables(0).Rows(0).Item("City").ToString()) & " - " & Trim(Ds.Tables(0).Rows(0).Item("Zip_Code").ToString())
            P_StrgSelect.ParameterName = "@StrCond"
            P_StrgSelect.DbType = WovenServ.DbType.String
            ' Condition is looked up by report key, and its whole string goes to the procedure as
            ' @StrCond, so that string alone decides which rows come back.
            P_StrgSelect.Value = Condition("CustomerOutstandingSummary")
            Param = New WovenServ.SqlParameter() {P_StrgSelect, P_StrgCompanyId}
            StrAns = objData.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Summary_Report", Param).OuterXml
            ' The report query reuses P_StrgCompanyId from the header call, so it needs no new
            ' company value.
            Das = GetDataSet(StrAns, "")

            If Das Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Das.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Das.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function


                    End If
                End If
            End If

            Dim frmrdl As New frmRDLCReportViewer


            ' The path is built from the executable's folder, so the RDLC file must sit in an RDLC
            ' subfolder beside it.
            Dim RdlcPath As String = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsSummaryReport.rdlc"
            frmrdl.ReportViewer1.LocalReport.ReportPath = RdlcPath


            Dim ReportParameterCompanyName As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyName.Name = "CompanyName"
            ReportParameterCompanyName.Values.Add(Trim(TextBoxCompany.Text))

            Dim ReportParameterCompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyAddress.Name = "CompanyAddress"
            ReportParameterCompanyAddress.Values.Add(Trim(companyAddress))


            Dim ReportParameterTitle As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterTitle.Name = "ReportHeading"
            ' If the date-type combo is at index 1, both ends of the heading use the from-date
            ' picker, giving "Between X and X". Any other index gives "Between X and Y", with Y
            ' taken from the to-date picker.
            ReportParameterTitle.Values.Add("Outstanding Receipts(Summary) Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))


            Dim ReportParameterCustomeror As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCustomeror.Name = "CustomerName"
            ' A customer tag of 0 is treated as no customer selected. In that case the caption is
            ' a single space, so the report header shows no customer line.
            If Val(TextBoxCustomer.Tag) = 0 Then
                ReportParameterCustomeror.Values.Add(" ")

            Else
                ReportParameterCustomeror.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If



            Dim D1 As Microsoft.Reporting.WinForms.ReportDataSource
            ' The first argument must equal the dataset name declared inside the RDLC file, or the
            ' report's dataset is left without data when it renders.
            D1 = New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Summary_Report_USP_Sales_Outstanding_Receipt_Summary_Report", Das.Tables(0))

            Dim reportParameters As New List(Of ReportParameter)()
            frmrdl.ReportViewer1.LocalReport.DataSources.Add(D1)
            reportParameters.Add(ReportParameterCompanyName)
            reportParameters.Add(ReportParameterCompanyAddress)
            reportParameters.Add(ReportParameterTitle)
            reportParameters.Add(ReportParameterCustomeror)
            ' SetParameters runs after ReportPath is set because the names are matched against the
            ' loaded report definition. A name the report does not declare raises an exception,
            ' which the Catch below turns into a message box.
            frmrdl.ReportViewer1.LocalReport.SetParameters(reportParameters)


            frmrdl.ShowInTaskbar = True
            ' A fixed 100 percent zoom is used here, unlike the page-width zoom of the outstanding
            ' report further down.
            frmrdl.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frmrdl.ReportViewer1.ZoomPercent = 100
            frmrdl.ReportViewer1.RefreshReport()
            frmrdl.Show()

        Catch ex As Exception
            ' Service, data and report errors all end here as a message box, and the method
            ' returns Nothing to its caller.
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Shows payment receipt details in the same way as the summary report. Before binding, it also
    ''' rewrites each row's SalesBillNo with the bill numbers that the helper below collects for
    ''' that receipt.
    ''' </summary>
    Private Function PaymentReceiptDetails_Report()
        Try
            Dim StrAns, Cond As String
            Dim XmlDoc As New System.Xml.XmlDocument
            Dim objData As New WovenServ.WovenService
            Dim Param() As WovenServ.SqlParameter
            Dim Das As New DataSet
            Dim P_StrgSelect As New WovenServ.SqlParameter
            Dim P_StrgCompanyId As New WovenServ.SqlParameter
            Dim Customer As String
            Dim Sno As Integer
            Dim Ds As New DataSet

            P_StrgCompanyId.ParameterName = "@Company_Id"
            P_StrgCompanyId.DbType = WovenServ.DbType.Int64
            P_StrgCompanyId.Value = Val(TextBoxCompany.Tag)
            Param = New WovenServ.SqlParameter() {P_StrgCompanyId}
            StrAns = objData.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            Ds = GetDataSet(StrAns, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            companyAddress = Trim(Ds.Tables(0).Rows(0).Item("Address1").ToString()) & "," & Trim(Ds.Tables(0).Rows(0).Item("Address2").ToString()) & "," & Trim(Ds.Tables(0).Rows(0).Item("City").ToString()) & " - " & Trim(Ds.Tables(0).Rows(0).Item("Zip_Code").ToString())
            P_StrgSelect.ParameterName = "@StrCond"
            P_StrgSelect.DbType = WovenServ.DbType.String
            ' The key "PaymentReceiptDetails" is also used by the helper, so the main query and
            ' the bill number lookup select by the same condition string.
            P_StrgSelect.Value = Condition("PaymentReceiptDetails")
            Param = New WovenServ.SqlParameter() {P_StrgSelect, P_StrgCompanyId}
            StrAns = objData.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", Param).OuterXml
            Das = GetDataSet(StrAns, "")

            If Das Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Das.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Das.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function


                    End If
                End If
            End If

            ' Each row triggers one helper call, and each call makes its own service round trip,
            ' so n rows mean n extra queries. If the helper finds no data it shows its own message
            ' and returns Nothing, and Trim turns that into an empty string. A non-numeric id
            ' becomes 0 through Val before CInt.
            For Sno = 0 To Das.Tables(0).Rows.Count - 1
                ' An exception thrown by the helper leaves this loop and reaches this method's
                ' Catch, so a failed lookup cancels the whole report.
                Das.Tables(0).Rows(Sno).Item("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(CInt(Val(Das.Tables(0).Rows(Sno).Item("Payment_Receipt_Id")))))

            Next
            ' AcceptChanges commits the rewritten SalesBillNo values, which leaves every row in
            ' the Unchanged state before the table is handed to the report.
            Das.AcceptChanges()

            Dim frmrdl As New frmRDLCReportViewer


            Dim RdlcPath As String = Application.StartupPath & "\RDLC\PaymentReceiptDetails.rdlc"
            frmrdl.ReportViewer1.LocalReport.ReportPath = RdlcPath


            Dim ReportParameterCompanyName As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyName.Name = "CompanyName"
            ReportParameterCompanyName.Values.Add(Trim(TextBoxCompany.Text))

            Dim ReportParameterCompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyAddress.Name = "CompanyAddress"
            ReportParameterCompanyAddress.Values.Add(Trim(companyAddress))


            Dim ReportParameterTitle As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterTitle.Name = "ReportHeading"
            ReportParameterTitle.Values.Add("Payment Receipt Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))


            Dim ReportParameterCustomeror As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCustomeror.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                ReportParameterCustomeror.Values.Add(" ")

            Else
                ReportParameterCustomeror.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If


            Dim reportParameters As New List(Of ReportParameter)()

            Dim D1 As Microsoft.Reporting.WinForms.ReportDataSource
            ' This name has to match the dataset declared in PaymentReceiptDetails.rdlc.
            D1 = New Microsoft.Reporting.WinForms.ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", Das.Tables(0))
            frmrdl.ReportViewer1.LocalReport.DataSources.Add(D1)

            reportParameters.Add(ReportParameterCompanyName)
            reportParameters.Add(ReportParameterCompanyAddress)
            reportParameters.Add(ReportParameterTitle)
            reportParameters.Add(ReportParameterCustomeror)
            frmrdl.ReportViewer1.LocalReport.SetParameters(reportParameters)


            frmrdl.ShowInTaskbar = True
            frmrdl.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frmrdl.ReportViewer1.ZoomPercent = 100
            frmrdl.ReportViewer1.RefreshReport()
            frmrdl.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' This returns the comma-joined bill numbers settled by one payment receipt. On no data it
    ''' shows a message and returns Nothing, and any error is passed to the caller.
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(PaymentReceiptId As Integer) As String
        ' The Catch only rethrows, so errors reach the report method's handler instead of being
        ' shown here.
        Try

            Dim StrAns, Cond As String
            Dim XmlDoc As New System.Xml.XmlDocument
            Dim objData As New WovenServ.WovenService
            Dim Param() As WovenServ.SqlParameter
            Dim Ds As New DataSet
            Dim P_StrgSelect As New WovenServ.SqlParameter
            Dim Bill As String
            Dim drr() As DataRow


            Bill = ""
            P_StrgSelect.ParameterName = "@StrCond"
            P_StrgSelect.DbType = WovenServ.DbType.String
            ' The query is not filtered by PaymentReceiptId. It returns every bill row for the
            ' report condition, and the receipt is picked out on the client side below.
            P_StrgSelect.Value = Condition("PaymentReceiptDetails")
            Param = New WovenServ.SqlParameter() {P_StrgSelect}
            StrAns = objData.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", Param).OuterXml
            Ds = GetDataSet(StrAns, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If

            ' With PaymentReceiptId 42 the filter reads "Payment_Receipt_Id ='42'". The DataTable
            ' expression rules convert the quoted text to the column's type for the comparison.
            drr = Ds.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")
            For n As Integer = 0 To drr.Length - 1
                ' Each matching row adds its trimmed bill number and a comma. For example, rows
                ' "B1" and "B2" give "B1,B2,".
                Bill = Bill & Trim(drr(n).Item("SalesBillNo")) & ","
            Next
            ' This step drops the trailing comma, so "B1,B2," becomes "B1,B2". With no matching
            ' rows Bill stays empty, and the length test skips the cut, which would otherwise fail
            ' on a negative length.
            If Bill.Length > 0 Then
                Bill = Strings.Left(Bill, Bill.Length - 1)
            End If
            RetSalesBillNo_PaymentReceiptDetails_Report = Bill


        Catch ex As Exception
            ' A bare Throw rethrows the same exception and keeps its original stack trace.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Shows outstanding receipts in one of two forms, chosen by TextBoxCustomer.Tag. A nonzero tag
    ''' gives the per-customer ledger and zero gives the total summary. The same test picks the
    ''' procedure, the RDLC file and the data sources, so all three must stay in step. The method
    ''' also fills the viewer's mail fields from the customer's ledger details.
    ''' </summary>
    Private Function CustomerOutstanding_Report()
        Try

            Dim StrAns, Cond As String
            Dim XmlDoc As New System.Xml.XmlDocument
            Dim objData As New WovenServ.WovenService
            Dim Param() As WovenServ.SqlParameter
            Dim Das As New DataSet
            Dim P_StrgSelect As New WovenServ.SqlParameter
            Dim P_StrgCompanyId As New WovenServ.SqlParameter
            Dim P_StrgSelectLedger As New WovenServ.SqlParameter


            Dim Customer As String

            Dim Ds As New DataSet
            Dim D1 As New System.Data.DataSet
            Dim P_StrgLedgerId As New WovenServ.SqlParameter


            P_StrgCompanyId.ParameterName = "@Company_Id"
            P_StrgCompanyId.DbType = WovenServ.DbType.Int64
            P_StrgCompanyId.Value = Val(TextBoxCompany.Tag)
            Param = New WovenServ.SqlParameter() {P_StrgCompanyId}
            StrAns = objData.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            Ds = GetDataSet(StrAns, "")
            If Ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Unlike the other two reports, the address here ends with the GSTIN column. For
            ' example, Address1 "A", Address2 "B", City "C", Zip "12345" and TNGST "X" give "A,B,C
            ' - 12345, GSTIN : X".
            companyAddress = Trim(Ds.Tables(0).Rows(0).Item("Address1").ToString()) & "," & Trim(Ds.Tables(0).Rows(0).Item("Address2").ToString()) & "," & Trim(Ds.Tables(0).Rows(0).Item("City").ToString()) & " - " & Trim(Ds.Tables(0).Rows(0).Item("Zip_Code").ToString()) & ", GSTIN : " & Trim(Ds.Tables(0).Rows(0).Item("TNGST").ToString())

            P_StrgSelect.ParameterName = "@StrCond"
            P_StrgSelect.DbType = WovenServ.DbType.String
            P_StrgSelect.Value = Condition("CustomerOutstandingReceipts")

            ' A second condition, for ledger rows, is sent as @StrCon, and both procedures receive
            ' it.
            P_StrgSelectLedger.ParameterName = "@StrCon"
            P_StrgSelectLedger.DbType = WovenServ.DbType.String
            P_StrgSelectLedger.Value = Condition("CustomerOutstandingReceiptsLEDGER")

            ' Both branches pass the same three parameters, and only the procedure name differs.
            If Val(TextBoxCustomer.Tag) <> 0 Then
                Param = New WovenServ.SqlParameter() {P_StrgSelect, P_StrgSelectLedger, P_StrgCompanyId}
                StrAns = objData.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print ", Param).OuterXml
            Else
                Param = New WovenServ.SqlParameter() {P_StrgSelect, P_StrgSelectLedger, P_StrgCompanyId}
                StrAns = objData.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report_total ", Param).OuterXml
            End If
            Das = GetDataSet(StrAns, "")

            If Das Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Das.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Das.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function


                    End If
                End If
            End If

            Dim frmrdl As New frmRDLCReportViewer
            ' The mail icon is made visible only in this report method.
            frmrdl.picMail.Visible = True
            Dim RdlcPath As String
            If Val(TextBoxCustomer.Tag) <> 0 Then
                RdlcPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReportLedger.rdlc"
            Else
                RdlcPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReportLedgersummary.rdlc"
            End If

            frmrdl.ReportViewer1.LocalReport.ReportPath = RdlcPath


            Dim ReportParameterCompanyName As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyName.Name = "CompanyName"
            ReportParameterCompanyName.Values.Add(Trim(TextBoxCompany.Text))

            Dim ReportParameterCompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCompanyAddress.Name = "CompanyAddress"
            ReportParameterCompanyAddress.Values.Add(Trim(companyAddress))


            Dim ReportParameterTitle As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterTitle.Name = "ReportHeading"
            ' The heading follows the same date-type rule as the other reports: with index 1 the
            ' from-date appears at both ends.
            ReportParameterTitle.Values.Add("Outstanding Receipts Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim ReportParameterCustomeror As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameterCustomeror.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                ReportParameterCustomeror.Values.Add(" ")

            Else
                ' This caption has no space after the colon, unlike the other two reports.
                ReportParameterCustomeror.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
            End If

            Dim ReportParameternegativedelaydaysreq As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParameternegativedelaydaysreq.Name = "NegativeDelaydaysreq"
            ' The form-level NegativeDelaydaysreq is passed unchanged, so both RDLC files must
            ' declare a parameter of that name.
            ReportParameternegativedelaydaysreq.Values.Add(NegativeDelaydaysreq)

            P_StrgLedgerId.ParameterName = "@LedgerId"
            P_StrgLedgerId.DbType = WovenServ.DbType.Int64
            ' The ledger id is the customer tag, so the lookup below runs with 0 when no customer
            ' is selected.
            P_StrgLedgerId.Value = Val(TextBoxCustomer.Tag)

            '---------------Mail part
            frmrdl.MailSubject = "Outstanding for the Customer :" & TextBoxCustomer.Text & "  Date Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & Trim(DateTimePickerToDate.Text)
            frmrdl.FileType = "Customer"
            frmrdl.BodyContent = "Dear Sir/Madam                                                                                                                      Please find the below attachment                                                                                      Thank You"
            Param = New WovenServ.SqlParameter() {P_StrgLedgerId}
            StrAns = objData.FillDatasetFromProcedure("Usp_GetLedgerDetails", Param).OuterXml
            D1 = GetDataSet(StrAns, "")
            ' Tomail is set only when the lookup returns at least one table, and the first row's
            ' EmailId is taken as the customer's address.
            If D1.Tables.Count <> 0 Then
                frmrdl.Tomail = D1.Tables(0).Rows(0).Item("EmailId")
            End If
            Dim reportParameters As New List(Of ReportParameter)()
            reportParameters.Add(ReportParameterCompanyName)
            reportParameters.Add(ReportParameterCompanyAddress)
            reportParameters.Add(ReportParameterTitle)
            reportParameters.Add(ReportParameterCustomeror)
            reportParameters.Add(ReportParameternegativedelaydaysreq)
            ' The ledger form binds table 0 and table 2, and binds table 1 only when there are
            ' more than two tables. The summary form binds table 0 alone. Each source name must
            ' match a dataset in the chosen RDLC file.
            If Val(TextBoxCustomer.Tag) <> 0 Then
                Dim D4 As Microsoft.Reporting.WinForms.ReportDataSource
                D4 = New Microsoft.Reporting.WinForms.ReportDataSource("salesoutstandingreceiptledgerssssss_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", Das.Tables(0))
                frmrdl.ReportViewer1.LocalReport.DataSources.Add(D4)

                Dim D6 As Microsoft.Reporting.WinForms.ReportDataSource
                D6 = New Microsoft.Reporting.WinForms.ReportDataSource("salesoutregreportnews_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", Das.Tables(2))
                frmrdl.ReportViewer1.LocalReport.DataSources.Add(D6)

                If Das.Tables.Count > 2 Then
                    Dim D5 As Microsoft.Reporting.WinForms.ReportDataSource
                    D5 = New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1_USP_Sales_Outstanding_Receipt_Report_LEDGER_new_print", Das.Tables(1))
                    frmrdl.ReportViewer1.LocalReport.DataSources.Add(D5)
                End If
            Else
                Dim D7 As Microsoft.Reporting.WinForms.ReportDataSource
                D7 = New Microsoft.Reporting.WinForms.ReportDataSource("salesOutstandingSummarytotal_Usp_sales_outstanding_receipt_report_total", Das.Tables(0))
                frmrdl.ReportViewer1.LocalReport.DataSources.Add(D7)
            End If

            ' Parameters are set after the data sources and carry five values, so the ledger and
            ' summary RDLC files must both declare all five names.
            frmrdl.ReportViewer1.LocalReport.SetParameters(reportParameters)


            frmrdl.ShowInTaskbar = True
            ' Print layout mode with page-width zoom shows whole pages scaled to the viewer's
            ' width.
            frmrdl.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frmrdl.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frmrdl.ReportViewer1.ZoomPercent = 100
            frmrdl.ReportViewer1.RefreshReport()
            frmrdl.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
