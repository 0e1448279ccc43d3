' Builds the filters for a set of RDLC reports (company, customer and a date range or single day)
' and shows the chosen report in a separate viewer window. Loading the form or pressing Cancel
' runs Init. The company and customer boxes open lookup dialogs on F2 or Enter, and each box keeps
' the selected id in its Tag. Show Report checks the company name and then picks a report routine
' from the form's Tag. Every report routine follows the same order: it fetches the company header
' into companyAddress, builds a condition with Condition, calls a stored procedure through the web
' service, converts the XML reply with GetDataSet, and binds the first table to
' frmRDLCReportViewer.
Imports System.Xml
Namespace ELMEVEX
Public Class TrailBalanceOLd
    ''' <summary>
    ''' Holds the SQL filter fragment that Condition builds. Condition empties it at the start of
    ''' each call, so clauses never carry over from one report to the next, and ClearText empties it
    ''' as well.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Single-line company address printed in report headers. The Activated handler rebuilds it
    ''' from gblCompDet whenever the form gains focus. Each report routine then overwrites it from
    ''' the company header procedure before setting report parameters, so printed reports always
    ''' show the procedure's version of the address.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' First VAT percentage, sent to the sales register procedure and report. As a Decimal field it
    ''' is 0 until Get_Tax_Master stores a rate.
    ''' </summary>
    Dim TAX1 As Decimal
    ''' <summary>
    ''' Second VAT percentage. It stays 0 when Get_Tax_Master finds only one rate, or any number of
    ''' rates other than one or two.
    ''' </summary>
    Dim TAX2 As Decimal

    ''' <summary>
    ''' Resets the form to its starting state. ClearText runs first and restores defaults, then the
    ''' customer box gets focus. The company fields are then written again, this time with a trimmed
    ''' name and a numeric id through Val, so the Tag ends up as a number even though ClearText
    ''' stored the raw global value. The Load and Cancel handlers both call this.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(False)
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Sets both pickers to gDate and clears the customer and condition. Setting ComboBoxDateType
    ''' to index 0 raises SelectedIndexChanged only when the index actually changes, and that
    ''' handler then enables both pickers.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCustomer.Text = ""
        ' An empty Tag gives Val 0. Condition and the report routines read 0 as "no customer
        ' selected", so all customers are included.
        TextBoxCustomer.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        TextBoxCompany.Text = gblCompDet.Company
        TextBoxCompany.Tag = gblCompDet.CompanyId
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
    End Sub
    ''' <summary>
    ''' Opens the customer search from clsGblSearch, using the current text as the starting search
    ''' value and passing an extra WHERE fragment. When the user picks a row (Ret True), the name
    ''' goes to Text and the numeric id to Tag. If the search is cancelled, both stay as they were.
    ''' Exceptions are shown in a message box and not passed on.
    ''' </summary>
    Private Sub Customer_Help()
        Dim strCondition As String = ""
        Dim objSearch As New clsGblSearch
        Dim strCustomerCode As clsGblSearch.ELMEVEX_CustomerType = Nothing

        ' ReportType is a global value compared without regard to case. "R" or "r" leaves out
        ' customers of type 'B'. Any other value, including empty, leaves out type 'A'.
        If UCase(ReportType) = "R" Then
            strCondition += " And tc.Type<>'B' "
        Else
            strCondition += " And tc.Type<>'A' "
        End If
        ' Every fragment starts with " And"/" and", so the search can append it directly after its
        ' own WHERE clause.
        strCondition += " and tc.Active = 'Y'"
        ' Limits the list to customers of the company in TextBoxCompany.Tag, plus rows flagged
        ' Common=1. With an empty Tag, Val gives 0, the clause becomes "Company_Id =0", and in
        ' practice only common customers remain.
        strCondition += " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
        Try
            strCustomerCode = objSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), strCondition, "")
            If strCustomerCode.Ret = True Then
                TextBoxCustomer.Text = Trim(strCustomerCode.Customer_Name)
                TextBoxCustomer.Tag = Val(strCustomerCode.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub Company_Help()
        Dim strCondition As String = ""
        Dim objSearch As New clsGblSearch
        Dim strCompanyCode As clsGblSearch.ELMEVEX_CompanyType = Nothing

        Try
            strCondition += " and Active = 'Y'"
            strCompanyCode = objSearch.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), strCondition)
            If strCompanyCode.Ret = True Then
                TextBoxCompany.Text = Trim(strCompanyCode.Company_Name)
                TextBoxCompany.Tag = Val(strCompanyCode.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the distinct VAT rates (Tax_Type 'V', active, joined to the customer master on the
    ''' ledger id, group 11) in ascending order. Up to two of them are kept in TAX1 and TAX2 for
    ''' SalesRegister.
    ''' </summary>
    Private Sub Get_Tax_Master()
        Dim xmlStr As String
        Dim str As String
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim DsTax As New DataSet

        Dim DrvalPerr1 As String = "0.00"
        ' Both rates are cleared before the query. An empty, missing or failed result therefore
        ' never leaves an earlier company's rates behind.
        TAX1 = Nothing
        TAX2 = Nothing

        Try

            str = " select distinct Tax_Percentage from ELMEVEX_TAX_MST T,ELMEVEX_CUSTOMER_MST CM where 1=1 and LedgerId=Customer_Id and Group_Id =11 and T.Active='Y' and Tax_Type = 'V' order by Tax_Percentage "

            ' ExecuteQuery returns an XML node. Its OuterXml text goes through GetDataSet to
            ' become a DataSet.
            xmlStr = ObjService.ExecuteQuery(Trim(str)).OuterXml
            DsTax = GetDataSet(xmlStr, "") '//Dataset Creation from XMLString
            ' A missing dataset, no tables or no rows ends the routine here, and both rates stay 0
            ' from the reset above.
            If DsTax Is Nothing Then Exit Sub
            If DsTax.Tables.Count = 0 Then Exit Sub
            If DsTax.Tables(0).Rows.Count = 0 Then Exit Sub

            If DsTax IsNot Nothing Then
                If DsTax.Tables.Count > 0 Then
                    If DsTax.Tables(0).Rows.Count > 0 Then
                        ' Example: rows 5 and 14.5 give TAX1 = 5.00 and TAX2 = 14.50. Format
                        ' produces the text "5.00", which converts back to Decimal on assignment.
                        ' A single row gives TAX2 = 0. Three or more rows match neither Case, so
                        ' both rates stay 0.
                        Select Case Val(DsTax.Tables(0).Rows.Count)
                            Case 1
                                TAX1 = Format(Val(DsTax.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(DsTax.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(DsTax.Tables(0).Rows(1).Item("Tax_Percentage")), "#0.00")
                        End Select
                    Else
                        TAX1 = Val(0)
                        TAX2 = Val(0)
                    End If
                Else
                    TAX1 = Val(0)
                    TAX2 = Val(0)
                End If
            Else
                TAX1 = Val(0)
                TAX2 = Val(0)
            End If


        Catch ex As Exception
            ' Any service or conversion error is shown. The rates keep whatever was assigned
            ' before the failure.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Function Condition(ByVal RptName As String) As String
        StrCond = ""
        If Val(TextBoxCustomer.Tag) <> 0 Then
            StrCond = " and LedgerId = " & Val(TextBoxCustomer.Tag)
        End If
        ' The company clause takes the global gblCompId, not TextBoxCompany.Tag. The header
        ' procedure, by contrast, receives the Tag value.
        StrCond += " and Company_Id= " & Val(gblCompId)
        ' Index 1 (the single-day mode) compares Voucherdate to the From date only. Every other
        ' index uses a range, including month-to-date and year-to-date, whose From date the combo
        ' handler has already set.
        If ComboBoxDateType.SelectedIndex = 1 Then
            StrCond += " and  Voucherdate = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
        Else
            ' SQL Server style 112 turns the voucher date into yyyymmdd text, so BETWEEN compares
            ' strings. The DtToYMD output must sort the same way for the right days to be
            ' selected.
            StrCond += " and convert(varchar(10),Voucherdate,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"

        End If

        Return StrCond
    End Function

    ''' <summary>
    ''' Produces the trial balance. It makes two service calls in order: first the company header
    ''' (address), then USP_TrialBalance with the condition string. After each call it checks for a
    ''' missing dataset, no tables, or no rows. Any of these shows "Records Not Found" and ends the
    ''' routine before a viewer is created. The routine then loads TrialBalanceReport.rdlc, binds
    ''' the first table, sets three parameters and shows the viewer without blocking the form.
    ''' </summary>
    Private Function TrialBalance_Report()
        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam2 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsSales As New DataSet

        Try
            Dim DsAddress As New DataSet
            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            ' Val turns an empty Tag into 0. The header procedure then looks up company 0 and
            ' normally returns no row, which ends the report below.
            sqlParam1.Value = Val(TextBoxCompany.Tag)

            ' The parameter array is rebuilt before each procedure call. Only the parameters
            ' listed in it are sent.
            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            ' Only the first header row is used. Example: Address1 "A", Address2 "B", City "C" and
            ' Zip_Code "Z" give "A,B,C - Z".
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))

            ' Only the condition string goes to this procedure. The company restriction reaches it
            ' through the Company_Id clause inside that string.
            sqlParam.ParameterName = "@Strcon"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam.Value = Condition("Trial")


            paramarr = {sqlParam}
            str = ObjService.FillDatasetFromProcedure("USP_TrialBalance", paramarr).OuterXml
            DsSales = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsSales Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsSales.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsSales.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            ' The path is built from the application's startup folder, so the RDLC folder must sit
            ' beside the executable.
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "TrialBalanceReport.rdlc"


            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter


            RParam1.Name = "CompanyName"
            RParam1.Values.Add(Trim(TextBoxCompany.Text))

            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))


            RParam3.Name = "ReportHeading"
            ' In single-day mode the heading repeats the From date at both ends, which matches the
            ' single-day filter that Condition builds.
            RParam3.Values.Add("Trial Balance Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))


            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)

            ' The data source name must match the dataset name defined in the .rdlc file, and the
            ' parameter names below must match its parameters. Otherwise the report cannot bind
            ' them.
            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("TrialBalanceDS_USP_TrialBalance", DsSales.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            ' ZoomPercent only takes effect when ZoomMode is Percent, so the mode is set first.
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            ' RefreshReport renders with the data source and parameters set above. Show then opens
            ' the viewer without blocking, so several report windows can be open at once.
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            ' Any exception in this routine is reported here, and no viewer is shown. This covers
            ' service errors, missing columns and parameter mismatches.
            MsgBox(ex.Message)
        End Try

    End Function

    Private Function CustomerOutstanding_Summary_Report()

        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsOutStanding As New DataSet

        Try
            Dim DsAddress As New DataSet
            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam1.Value = Val(TextBoxCompany.Tag)


            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))


            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam.Value = Condition("CustomerOutstandingSummary")


            ' sqlParam1 is the same object used for the header call, so both calls send the same
            ' @Company_Id from TextBoxCompany.Tag.
            paramarr = {sqlParam, sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Summary_Report", paramarr).OuterXml
            DsOutStanding = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsOutStanding Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsOutStanding.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsOutStanding.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "SalesOutstandingReceiptsSummaryReport.rdlc"

            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam4 As New Microsoft.Reporting.WinForms.ReportParameter

            RParam1.Name = "CompanyName"
            RParam1.Values.Add(Trim(TextBoxCompany.Text))
            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))
            RParam3.Name = "ReportHeading"
            RParam3.Values.Add("Outstanding Receipts(Summary) Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            RParam4.Name = "CustomerName"
            ' With no customer selected the parameter gets a single space instead of nothing, so
            ' it always has a value.
            If Val(TextBoxCustomer.Tag) = 0 Then
                RParam4.Values.Add(" ")
            Else
                RParam4.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)
            LocalReportParameters.Add(RParam4)

            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Summary_Report_USP_Sales_Outstanding_Receipt_Summary_Report", DsOutStanding.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Payment receipt details. After fetching the receipts, it fills each row's SalesBillNo column
    ''' with the bill numbers linked to that receipt, then binds the table to
    ''' PaymentReceiptDetails.rdlc.
    ''' </summary>
    Private Function PaymentReceiptDetails_Report()

        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsPayRecDet As New DataSet
        Dim IntRow As Integer

        Try
            Dim DsAddress As New DataSet
            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam1.Value = Val(TextBoxCompany.Tag)


            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))

            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam.Value = Condition("PaymentReceiptDetails")

            paramarr = {sqlParam, sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", paramarr).OuterXml
            DsPayRecDet = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsPayRecDet Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsPayRecDet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            End If
            If DsPayRecDet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            End If
            'Load the sales bill numbers of each payment receipt into the SalesBillNo column
            For IntRow = 0 To DsPayRecDet.Tables(0).Rows.Count - 1
                ' Each row's Payment_Receipt_Id goes to
                ' RetSalesBillNo_PaymentReceiptDetails_Report. That function reruns its procedure
                ' on every call, so N receipt rows mean N more service calls. Trim turns a Nothing
                ' return into "", so the column is never left null by this step.
                DsPayRecDet.Tables(0).Rows(IntRow).Item("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(Val(DsPayRecDet.Tables(0).Rows(IntRow).Item("Payment_Receipt_Id"))))
            Next
            ' AcceptChanges marks the edited rows as unchanged. The bound table still carries the
            ' new SalesBillNo values.
            DsPayRecDet.AcceptChanges()

            Dim RdlcReportForm As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "PaymentReceiptDetails.rdlc"

            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam4 As New Microsoft.Reporting.WinForms.ReportParameter

            RParam1.Name = "CompanyName"
            RParam1.Values.Add(Trim(TextBoxCompany.Text))
            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))
            RParam3.Name = "ReportHeading"
            RParam3.Values.Add("Payment Receipt Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            RParam4.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                RParam4.Values.Add(" ")
            Else
                RParam4.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)
            LocalReportParameters.Add(RParam4)

            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", DsPayRecDet.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Returns the comma-separated sales bill numbers for one receipt. It runs
    ''' USP_RetSalesBillNo_PaymentReceiptDetails_Report with the same Condition filter the receipt
    ''' query used, then filters the result locally with DataTable.Select. Example: id 7 matching
    ''' rows "S1" and "S2" gives "S1,S2". No matching rows gives "".
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(ByVal PaymentReceiptId As Integer) As String
        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim DsPayRecDet As New DataSet
        Dim SalesBillNo As String = ""
        Dim FoundRows() As DataRow
        Dim i As Integer

        Try
            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            ' Condition is rebuilt from the current controls on every call, so the bill numbers
            ' cover the same customer, company and dates as the receipts being filled.
            sqlParam.Value = Condition("PaymentReceiptDetails")
            paramarr = {sqlParam}
            str = ObjService.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", paramarr).OuterXml
            DsPayRecDet = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsPayRecDet Is Nothing Then
                MsgBox("Records Not Found")
                ' Exit Try skips the Return, so the function returns Nothing. Because the caller
                ' loops over receipts, this message can appear once for each receipt row.
                Exit Try
            End If
            If DsPayRecDet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Try
            End If
            If DsPayRecDet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Try
            End If
            FoundRows = DsPayRecDet.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")
            For i = 0 To FoundRows.Length - 1
                ' Each bill number is trimmed and followed by a comma. The final comma is removed
                ' below.
                SalesBillNo += Trim(FoundRows(i).Item("SalesBillNo")) & ","
            Next
            ' Left drops the last character, which is the trailing comma. An empty string is left
            ' as it is.
            If SalesBillNo.Length > 0 Then SalesBillNo = Microsoft.VisualBasic.Left(SalesBillNo, SalesBillNo.Length - 1)
            Return SalesBillNo
        Catch ex As Exception
            ' The rethrow sends the error to PaymentReceiptDetails_Report's handler. That handler
            ' shows the message and abandons the whole report, not just one row.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Detailed outstanding receipts. The flow and parameters match the summary version. Only the
    ''' procedure, the .rdlc file and the data source name differ.
    ''' </summary>
    Private Function CustomerOutstanding_Report()

        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsOutStanding As New DataSet

        Try
            Dim DsAddress As New DataSet
            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam1.Value = Val(TextBoxCompany.Tag)


            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))

            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            ' The name passed to Condition is only a label. The filter depends on the customer,
            ' company and date controls.
            sqlParam.Value = Condition("CustomerOutstandingReceipts")

            paramarr = {sqlParam, sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report ", paramarr).OuterXml
            DsOutStanding = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsOutStanding Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsOutStanding.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsOutStanding.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "SalesOutstandingReceiptsReport.rdlc"

            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam4 As New Microsoft.Reporting.WinForms.ReportParameter

            RParam1.Name = "CompanyName"
            RParam1.Values.Add(Trim(TextBoxCompany.Text))
            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))
            RParam3.Name = "ReportHeading"
            RParam3.Values.Add("Outstanding Receipts Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            RParam4.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                RParam4.Values.Add(" ")
            Else
                RParam4.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
            End If

            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)
            LocalReportParameters.Add(RParam4)

            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Report_USP_Sales_Outstanding_Receipt_Report", DsOutStanding.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Customer statement of account. It requires a selected customer and does not use Condition.
    ''' Instead it sends the customer id, ReportType, and the From and To dates as separate
    ''' parameters.
    ''' </summary>
    Private Function CustomerStatementAccount()

        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam2 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam3 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam4 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsSales As New DataSet

        Try
            ' This check runs before any service call, so nothing is fetched when no customer id
            ' is present.
            If Val(TextBoxCustomer.Tag) = 0 Then
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                TextBoxCustomer.Focus()
                Exit Function
            End If

            Dim DsAddress As New DataSet
            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam1.Value = Val(TextBoxCompany.Tag)


            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))

            sqlParam.ParameterName = "@Customer_Id"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam.Value = Val(TextBoxCustomer.Tag)

            sqlParam2.ParameterName = "@Type"
            sqlParam2.DbType = ELMEVEX.WovenServ.DbType.String
            ' The same global ReportType that filters the customer search is sent here as @Type.
            sqlParam2.Value = Trim(ReportType)


            sqlParam3.ParameterName = "@FromDt"
            sqlParam3.DbType = ELMEVEX.WovenServ.DbType.String
            ' The dates go as DtToYMD text, not as date values, because the parameters are
            ' declared as String.
            sqlParam3.Value = Trim(DtToYMD(DateTimePickerFromDate.Value))


            sqlParam4.ParameterName = "@ToDt"
            sqlParam4.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam4.Value = Trim(DtToYMD(DateTimePickerToDate.Value))

            ' The company parameter is not in this array. The selected company only affects the
            ' header address here.
            paramarr = {sqlParam, sqlParam2, sqlParam3, sqlParam4}
            str = ObjService.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", paramarr).OuterXml
            DsSales = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsSales Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsSales.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsSales.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "StatementOfAccountForTheCustomerReport.rdlc"

            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam4 As New Microsoft.Reporting.WinForms.ReportParameter
            RParam1.Name = "CompanyName"
            ' Unlike most reports, the company name comes from gblCompDet and not from the company
            ' text box.
            RParam1.Values.Add(Trim(gblCompDet.Company))
            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))
            RParam3.Name = "ReportHeading"
            ' The customer name goes into the heading, and the date range goes into the separate
            ' "date" parameter below.
            RParam3.Values.Add("Statement of Account For The Customer : " & Trim(TextBoxCustomer.Text))
            RParam4.Name = "date"
            RParam4.Values.Add(" Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)
            LocalReportParameters.Add(RParam4)

            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("StatementOfAccount_For_TheCustomer_USP_StatementOfAccount_Customer_Report", DsSales.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Customer item details. It follows the same header → procedure → viewer path, and only the
    ''' condition string goes to USP_CustomerItem_Details_Report.
    ''' </summary>
    Private Function CustomerItemDetail()

        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsItemDetail As New DataSet

        Try
            Dim DsAddress As New DataSet
            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam1.Value = Val(TextBoxCompany.Tag)


            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))

            sqlParam.ParameterName = "@StrCond"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam.Value = Condition("CustomerItemDetails")

            paramarr = {sqlParam}
            str = ObjService.FillDatasetFromProcedure("USP_CustomerItem_Details_Report", paramarr).OuterXml
            DsItemDetail = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsItemDetail Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsItemDetail.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsItemDetail.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "CustomerItemDetails.rdlc"

            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam4 As New Microsoft.Reporting.WinForms.ReportParameter
            RParam1.Name = "CompanyName"
            ' The company name comes from gblCompDet, as in the statement of account.
            RParam1.Values.Add(Trim(gblCompDet.Company))
            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))
            RParam3.Name = "ReportHeading"
            RParam3.Values.Add("Customer Item Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            RParam4.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                RParam4.Values.Add(" ")
            Else
                RParam4.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)
            LocalReportParameters.Add(RParam4)

            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerItemDetails_InvRaisedItems_Report_USP_CustomerItem_Details_Report", DsItemDetail.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Sales register. After the header call it sends the condition string, the two VAT rates and
    ''' the company id to USP_Sales_Register_RdlcReport. It then passes six parameters to
    ''' SalesRegister.rdlc.
    ''' </summary>
    Private Function SalesRegister()

        Dim xmlStr As String
        Dim str As String
        Dim xmlDoc As New System.Xml.XmlDocument
        Dim ObjService As New ELMEVEX.WovenServ.WovenService
        Dim paramarr() As ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam1 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam2 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam3 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam4 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam5 As New ELMEVEX.WovenServ.SqlParameter
        Dim sqlParam6 As New ELMEVEX.WovenServ.SqlParameter
        Dim DsRegister As New DataSet
        Dim DsAddress As New DataSet

        Try

            sqlParam1.ParameterName = "@Company_Id"
            sqlParam1.DbType = ELMEVEX.WovenServ.DbType.Int64
            sqlParam1.Value = Val(TextBoxCompany.Tag)


            paramarr = {sqlParam1}
            str = ObjService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", paramarr).OuterXml
            DsAddress = GetDataSet(str, "")
            If DsAddress Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsAddress.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            companyAddress = Trim(DsAddress.Tables(0).Rows(0).Item("Address1")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Address2")) & "," & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("City")) & " - " & _
                 Trim(DsAddress.Tables(0).Rows(0).Item("Zip_Code"))


            sqlParam.ParameterName = "@Strcond"
            sqlParam.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam.Value = Condition("SalesRegister")

            sqlParam2.ParameterName = "@VatPer1"
            sqlParam2.DbType = ELMEVEX.WovenServ.DbType.Double
            ' TAX1 and TAX2 hold whatever Get_Tax_Master last stored, or 0 if it has not run.
            sqlParam2.Value = TAX1

            sqlParam3.ParameterName = "@VatPer2"
            sqlParam3.DbType = ELMEVEX.WovenServ.DbType.Double
            sqlParam3.Value = TAX2

            sqlParam4.ParameterName = "@Company_Id"
            sqlParam4.DbType = ELMEVEX.WovenServ.DbType.String
            sqlParam4.Value = Val(TextBoxCompany.Tag)

            paramarr = {sqlParam, sqlParam2, sqlParam3, sqlParam4}
            str = ObjService.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", paramarr).OuterXml
            DsRegister = GetDataSet(str, "") '//Dataset Creation from XMLString
            If DsRegister Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsRegister.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DsRegister.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim RdlcReportForm As New frmRDLCReportViewer()
            Dim ReportPath As String = Application.StartupPath & "\RDLC\" & "SalesRegister.rdlc"

            RdlcReportForm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim RParam1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam2 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam3 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam4 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam5 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim RParam6 As New Microsoft.Reporting.WinForms.ReportParameter


            RParam1.Name = "CompanyName"
            ' The company name comes from the header row's Company_Name column. The header
            ' procedure's result must therefore include that column, or this line throws and the
            ' catch below shows the error.
            RParam1.Values.Add(Trim(DsAddress.Tables(0).Rows(0).Item("Company_Name")))
            RParam2.Name = "CompanyAddress"
            RParam2.Values.Add(Trim(companyAddress))

            RParam4.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                RParam4.Values.Add(" ")
            Else
                RParam4.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If
            ' The same rates sent to the procedure are also passed to the report.
            RParam5.Name = "TAX1"
            RParam5.Values.Add(TAX1)
            RParam6.Name = "TAX2"
            RParam6.Values.Add(TAX2)

            Dim LocalReportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            LocalReportParameters.Add(RParam1)
            LocalReportParameters.Add(RParam2)
            LocalReportParameters.Add(RParam3)
            LocalReportParameters.Add(RParam4)
            LocalReportParameters.Add(RParam5)
            LocalReportParameters.Add(RParam6)

            RdlcReportForm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_Register_Report1_USP_Sales_Register_RdlcReport", DsRegister.Tables(0)))
            RdlcReportForm.ReportViewer1.LocalReport.SetParameters(LocalReportParameters)

            RdlcReportForm.ShowInTaskbar = True
            RdlcReportForm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            RdlcReportForm.ReportViewer1.ZoomPercent = 100
            RdlcReportForm.ReportViewer1.RefreshReport()
            RdlcReportForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds companyAddress from the global company details each time the form is activated,
    ''' including when the user returns from a viewer. Addr3 and Area are joined with no separator
    ''' between them. Report routines replace this value with the header-procedure address before
    ''' printing.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    ''' <summary>
    ''' All start-up state is set by Init.
    ''' </summary>
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validation only checks that a company name is present; the id in TextBoxCompany.Tag is not
    ''' checked. The report is then chosen from the form's Tag.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        'Validations
        If Trim(TextBoxCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCompany.Focus()
            Exit Sub
        End If


        'Reports
        Select Case Me.Tag
            ' The Tag must be exactly "TrailBalance" for TrialBalance_Report to run. Any other Tag
            ' matches no case, and nothing happens.
            Case Is = "TrailBalance"
                Call TrialBalance_Report()
        End Select


    End Sub

    ''' <summary>
    ''' Cancel reruns Init, so the filters go back to their defaults and the company returns to the
    ''' global one.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' Builds an F2 key event and passes it to the customer KeyDown handler, so clicking the label
    ''' opens the same search as pressing F2.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        Dim event_e As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, event_e)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        ' Either F2 or Enter opens the customer search.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Customer_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clears the Tag only when the box is completely empty. That drops the customer filter. If the
    ''' text is only partly edited, the previous id stays in Tag.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Len(TextBoxCustomer.Text) = 0 Then
            TextBoxCustomer.Text = ""
            TextBoxCustomer.Tag = ""
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        'Custom,On,Month to Date & Year to Date - Current
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            ' Single-day mode copies the To date into From and disables To. Condition and the
            ' headings then use only the From date.
            DateTimePickerFromDate.Text = DateTimePickerToDate.Text
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' Month-to-date sets From to the text "01/" plus the current month and year. Whether
            ' "01" is read as the day depends on how the picker parses text in the current
            ' culture.
            DateTimePickerFromDate.Text = "01" & "/" & Today.Month.ToString & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            ' Year-to-date uses "01/01/" plus the year, which gives the first day of the year
            ' whichever of day or month comes first.
            DateTimePickerFromDate.Text = "01" & "/" & "01" & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub

    Private Sub TextBoxdelaydays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim GblSearch As New clsGblSearch
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Builds an F2 key event and passes it to the company KeyDown handler, so the company
        ' search opens as if F2 had been pressed.
        Dim event_e As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, event_e)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        ' Either F2 or Enter opens the company search.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' This uses Trim, so a box holding only spaces also clears the Tag. The customer handler
        ' checks only for zero length.
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCompany.TextChanged

    End Sub
End Class
End Namespace
