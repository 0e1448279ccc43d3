' Builds SQL filter fragments from the report form's customer, date, pay-mode and delay-day
' controls, and uses them to produce two ReportViewer reports. Condition turns the current control
' values into a string that starts with " and". DC_Report and CustomerOutstanding_Summary_Report
' each make two calls to WovenService. The first call fetches the company header, which gives the
' address. The second call fetches the report rows, filtered by that string. Both calls must
' return rows before the matching RDLC file is loaded into a new frmRDLCReportViewer and shown.
Namespace ELMEVEX
Partial Public Class FormLineReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the filter for the named report, or an empty string for any name not listed, because
    ''' StrCond is cleared before the Select. Every clause begins with " and". For example, with
    ''' TextBoxCustomer.Tag "12" and ComboBoxDateType index 1, the "All" case gives " and
    ''' DCH.Customer_Id = 12 and DCH.Type = '&lt;ReportType&gt;' and  Delivery_Chellan_Date =
    ''' '&lt;from date via DtToYMD&gt;'". The alias prefix (DCH, SBH or PRH) changes with the
    ''' report, so each fragment only fits the query that uses that alias.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        StrCond = ""
        Select Case RptName
            Case "All"
                ' A customer Tag that Val reads as 0 (for example empty or non-numeric) adds no
                ' customer filter, so every customer is included.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and DCH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and DCH.Type = '" & Trim(ReportType) & "'"
                ' Index 1 means a single day, which uses only the From picker. Any other index
                ' gives an inclusive BETWEEN range from the From picker to the To picker.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Delivery_Chellan_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Delivery_Chellan_Date between '" &
                    DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "PendingDC"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and DCH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and DCH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Delivery_Chellan_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Delivery_Chellan_Date between '" &
                    DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' Keeps only challans that have at least one detail row with Invoice_Raised = 'N'.
                ' A challan with one uninvoiced line among invoiced ones still shows up.
                StrCond = StrCond & " and DCH.Delivery_Chellan_Id in (select Delivery_Chellan_Id from ELMEVEX_Delivery_Chellan_Detail where Invoice_Raised = 'N')"
            Case "CustomerItemDetails"
                ' This report and the outstanding and sales reports below filter on the SBH alias
                ' and Sales_Bill_Date instead of the challan columns.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" &
                    DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "CustomerOutstandingSummary"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" &
                    DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "CustomerOutstandingReceipts"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                ' A non-zero delay-days value replaces the date-picker filter completely. For
                ' example, "30" keeps bills where DATEDIFF(day, Sales_Bill_Date, getdate()) <= 30,
                ' meaning bills dated within the last 30 days, whatever the pickers show.
                If Val(TextBoxdelaydays.Text) <> 0 Then
                    StrCond = StrCond & " And  DATEDIFF(day, SBH.Sales_Bill_Date, getdate()) <= " & Val(TextBoxdelaydays.Text)
                Else
                    If ComboBoxDateType.SelectedIndex = 1 Then
                        StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                    Else
                        StrCond = StrCond & " and  Sales_Bill_Date between '" &
                        DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                    End If
                End If
                ' This is the only case that ends with an ORDER BY clause, so nothing else can be
                ' appended after it.
                StrCond = StrCond & "order by CM.Customer_Name,SBH.Sales_Bill_No "
            Case "SalesRegister"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" &
                    DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

                ' Index 0 and index 1 both filter on the selected item's text. Any other index,
                ' including -1 for no selection, adds no pay-mode filter.
                If ComboBoxPayMode.SelectedIndex = 0 Then
                    StrCond = StrCond & " and  SBH.PayMode = '" & Trim(ComboBoxPayMode.SelectedItem) & "'"
                ElseIf ComboBoxPayMode.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  SBH.PayMode = '" & Trim(ComboBoxPayMode.SelectedItem) & "'"
                End If
            Case "PaymentReceiptDetails"
                ' Payment receipts use the PRH alias and filter on Payment_Receipt_Date, with the
                ' same single-day or range choice.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and PRH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and PRH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date between '" &
                    DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
        End Select
        Return StrCond
    End Function
    ''' <summary>
    ''' Builds the Delivery Challan report. The form's Tag picks the variant: "All" uses the full
    ''' challan filter, and any other value uses the pending-only filter. On empty results it shows
    ''' "Records Not Found" and exits before any viewer is created. Any exception is reported only
    ''' through a message box.
    ''' </summary>
    Private Function DC_Report()
        Try
            Dim doc As New System.Xml.XmlDocument
            Dim ws As New WovenServ.WovenService
            Dim ds As New DataSet
            Dim parameter_RPT_STR As New WovenServ.SqlParameter
            Dim parameter_COMPANY As New WovenServ.SqlParameter
            Dim parameter_CompanyId As New WovenServ.SqlParameter
            Dim param() As WovenServ.SqlParameter
            Dim CompanyXmlStr As String
            Dim ContentXmlStr As String
            Dim dsCompany As New DataSet
            ' The company id comes from TextBoxCompany.Tag. It is used for the header lookup here
            ' and passed again as @CompanyId to the content procedure.
            parameter_COMPANY.ParameterName = "@Company_Id"
            parameter_COMPANY.DbType = WovenServ.DbType.Int64
            parameter_COMPANY.Value = Val(TextBoxCompany.Tag)

            param = New WovenServ.SqlParameter() {parameter_COMPANY}
            ' The service returns XML. OuterXml hands it to GetDataSet so it can be read as a
            ' DataSet.
            CompanyXmlStr = ws.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            dsCompany = GetDataSet(CompanyXmlStr, "")
            ' These three checks run in order: no DataSet, no table, then no rows. Each stops the
            ' method, so Rows(0) below is only read when a header row exists.
            If dsCompany Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If dsCompany.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            If dsCompany.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            ' Joins the header columns as "Address1,Address2,City - Zip_Code" into the
            ' companyAddress field, which feeds the CompanyAddress report parameter.
            companyAddress = Trim(dsCompany.Tables(0).Rows(0)("Address1")) + "," + Trim(dsCompany.Tables(0).Rows(0)("Address2")) + "," + Trim(dsCompany.Tables(0).Rows(0)("City")) + " - " + Trim(dsCompany.Tables(0).Rows(0)("Zip_Code"))
            parameter_RPT_STR.ParameterName = "@StrCond"
            parameter_RPT_STR.DbType = WovenServ.DbType.String
            ' The same Tag test is repeated below to pick the matching heading text, so the filter
            ' and the title stay in step.
            If Tag = "All" Then
                parameter_RPT_STR.Value = Condition("All")
            Else
                parameter_RPT_STR.Value = Condition("PendingDC")
            End If

            parameter_CompanyId.ParameterName = "@CompanyId"
            parameter_CompanyId.DbType = WovenServ.DbType.Int64
            parameter_CompanyId.Value = Val(TextBoxCompany.Tag)
            ' This array replaces the header-call array. The content procedure receives both the
            ' filter string and the company id.
            param = New WovenServ.SqlParameter() {parameter_RPT_STR, parameter_CompanyId}

            ContentXmlStr = ws.FillDatasetFromProcedure("USP_Delivery_Challan_Details_Report", param).OuterXml
            ds = GetDataSet(ContentXmlStr, "")
            If ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            ' The report only opens when the challan query returns at least one row in its first
            ' table.
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function

            Dim seform As New frmRDLCReportViewer
            Dim RptPath As String
            ' The RDLC is loaded from an RDLC folder beside the executable. The path is set before
            ' the parameters so SetParameters can match them against the report definition.
            RptPath = Application.StartupPath + "\RDLC\DeliveryChallanReport.rdlc"
            seform.ReportViewer1.LocalReport.ReportPath = RptPath
            Dim CompanyNameReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            CompanyNameReport_Name.Name = "CompanyName"
            CompanyNameReport_Name.Values.Add(Trim(TextBoxCompany.Text))
            Dim CompanyAddressReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            CompanyAddressReport_Name.Name = "CompanyAddress"
            CompanyAddressReport_Name.Values.Add(Trim(companyAddress))
            Dim RptHeadingFromDateReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            RptHeadingFromDateReport_Name.Name = "ReportHeading"
            If Tag = "All" Then
                ' In single-day mode the From date is used for both ends, giving a heading like
                ' "Between 01/04/2024  and  01/04/2024". The dates are the pickers' display Text,
                ' not the DtToYMD form used in the filter.
                RptHeadingFromDateReport_Name.Values.Add("Delivery Challan Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Else
                RptHeadingFromDateReport_Name.Values.Add(" Pending Delivery Challan Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            End If
            Dim CustomerNameReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()

            CustomerNameReport_Name.Name = "CustomerName"
            ' With no customer selected, a single space is passed, so the CustomerName parameter
            ' still has a value.
            If Val(TextBoxCustomer.Tag) = 0 Then
                CustomerNameReport_Name.Values.Add(" ")
            Else
                CustomerNameReport_Name.Values.Add(" For the Customer :" + Trim(TextBoxCustomer.Text))
            End If
            Dim ReportParameterList As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ReportParameterList.Add(CompanyNameReport_Name)
            ReportParameterList.Add(CompanyAddressReport_Name)
            ReportParameterList.Add(RptHeadingFromDateReport_Name)
            ReportParameterList.Add(CustomerNameReport_Name)

            ' The data source name must match the dataset name inside DeliveryChallanReport.rdlc,
            ' or the report cannot bind the table.
            seform.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Delivery_Challan_Report_USP_Delivery_Challan_Details_Report", ds.Tables(0)))
            seform.ReportViewer1.LocalReport.SetParameters(ReportParameterList)
            seform.ShowInTaskbar = True
            seform.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            seform.ReportViewer1.ZoomPercent = 100
            ' RefreshReport runs after the data source and parameters are attached. The viewer is
            ' shown modeless, so this method returns at once.
            seform.ReportViewer1.RefreshReport()
            seform.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Builds the outstanding-receipts summary report with the same sequence as DC_Report: company
    ''' header first, then filtered rows, then the viewer. It always uses the
    ''' "CustomerOutstandingSummary" filter, so the delay-days box has no effect here. It is
    ''' declared Friend, so other code in the assembly can call it directly.
    ''' </summary>
    Friend Function CustomerOutstanding_Summary_Report()
        Try
            Dim doc As New System.Xml.XmlDocument
            Dim ws As New WovenServ.WovenService
            Dim ds As New DataSet
            Dim parameter_RPT_STR As New WovenServ.SqlParameter
            Dim parameter_COMPANY As New WovenServ.SqlParameter
            Dim param() As WovenServ.SqlParameter
            Dim CompanyXmlStr As String
            Dim ContentXmlStr As String
            Dim dsCompany As New DataSet
            parameter_COMPANY.ParameterName = "@Company_Id"
            parameter_COMPANY.DbType = WovenServ.DbType.Int64
            parameter_COMPANY.Value = Val(TextBoxCompany.Tag)

            param = New WovenServ.SqlParameter() {parameter_COMPANY}
            CompanyXmlStr = ws.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", param).OuterXml
            dsCompany = GetDataSet(CompanyXmlStr, "")
            ' Empty or missing header data shows "Records Not Found" and ends the method, which
            ' guards the Rows(0) reads on the next line.
            If dsCompany Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If dsCompany.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            If dsCompany.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            ' The address text is rebuilt the same way as in DC_Report and stored in the shared
            ' companyAddress field.
            companyAddress = Trim(dsCompany.Tables(0).Rows(0)("Address1")) + "," + Trim(dsCompany.Tables(0).Rows(0)("Address2")) + "," + Trim(dsCompany.Tables(0).Rows(0)("City")) + " - " + Trim(dsCompany.Tables(0).Rows(0)("Zip_Code"))
            parameter_RPT_STR.ParameterName = "@StrCond"
            parameter_RPT_STR.DbType = WovenServ.DbType.String

            parameter_RPT_STR.Value = Condition("CustomerOutstandingSummary")

            ' The header parameter object is reused, so this procedure receives the company id
            ' under the name @Company_Id rather than the @CompanyId used by the challan report.
            param = New WovenServ.SqlParameter() {parameter_RPT_STR, parameter_COMPANY}
            ContentXmlStr = ws.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Summary_Report", param).OuterXml
            ds = GetDataSet(ContentXmlStr, "")
            If ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            ' The viewer is created only when the summary query returns rows in its first table.
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function

            Dim rptViewer As New frmRDLCReportViewer
            Dim RptPath As String
            RptPath = Application.StartupPath + "\RDLC\SalesOutstandingReceiptsSummaryReport.rdlc"
            rptViewer.ReportViewer1.LocalReport.ReportPath = RptPath
            Dim CompanyNameReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            CompanyNameReport_Name.Name = "CompanyName"
            CompanyNameReport_Name.Values.Add(Trim(TextBoxCompany.Text))
            Dim CompanyAddressReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            CompanyAddressReport_Name.Name = "CompanyAddress"
            CompanyAddressReport_Name.Values.Add(Trim(companyAddress))
            Dim RptHeadingFromDateReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            RptHeadingFromDateReport_Name.Name = "ReportHeading"
            ' The heading follows the same single-day rule as the filter: index 1 repeats the From
            ' date as both ends of the range.
            RptHeadingFromDateReport_Name.Values.Add("Outstanding Receipts(Summary) Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim CustomerNameReport_Name As New Microsoft.Reporting.WinForms.ReportParameter()
            CustomerNameReport_Name.Name = "CustomerName"
            ' Matches the challan report's rule: no selected customer gives a blank-space
            ' parameter, otherwise the customer name is prefixed with " For the Customer : ".
            If Val(TextBoxCustomer.Tag) = 0 Then
                CustomerNameReport_Name.Values.Add(" ")
            Else
                CustomerNameReport_Name.Values.Add(" For the Customer : " + Trim(TextBoxCustomer.Text))
            End If
            Dim ReportParameterList As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ReportParameterList.Add(CompanyNameReport_Name)
            ReportParameterList.Add(CompanyAddressReport_Name)
            ReportParameterList.Add(RptHeadingFromDateReport_Name)
            ReportParameterList.Add(CustomerNameReport_Name)

            ' This name has to match the dataset defined in
            ' SalesOutstandingReceiptsSummaryReport.rdlc for the table to bind.
            rptViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Summary_Report_USP_Sales_Outstanding_Receipt_Summary_Report", ds.Tables(0)))
            rptViewer.ReportViewer1.LocalReport.SetParameters(ReportParameterList)
            rptViewer.ShowInTaskbar = True
            rptViewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rptViewer.ReportViewer1.ZoomPercent = 100
            ' The viewer is refreshed after binding and then shown without blocking. Errors
            ' anywhere above surface only as a message box with the exception text.
            rptViewer.ReportViewer1.RefreshReport()
            rptViewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
