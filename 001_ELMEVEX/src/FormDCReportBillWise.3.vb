' Builds and opens three RDLC reports for the company and filters chosen on the form: delivery
' challans, the customer outstanding receipts summary, and payment receipt details. Each report
' method follows the same path. It fetches the company header through a WovenService procedure
' call and parses the XML into a DataSet with GetDataSet. It then builds the class-level
' companyAddress, fetches the report rows using a condition string from Condition, and loads an
' RDLC file into a new frmRDLCReportViewer with four text parameters. An empty result at either
' query shows "Records Not Found" and stops before any viewer is created.
Imports ELMEVEX.WovenServ
Imports System.Xml

Namespace ELMEVEX
Partial Public Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form

#Region "DC Report"

    ''' <summary>
    ''' Shows all delivery notes or only pending ones, depending on whether the form's Tag equals
    ''' "All"; errors are shown in a message box instead of reaching the caller.
    ''' </summary>
    Private Function DC_Report()
        Try
            Dim strdoc As String
            Dim xmlDoc As New XmlDocument
            Dim WS As New WovenService

            Dim ds As New DataSet

            Dim objParam(0) As SqlParameter

            Dim PrmStrCond As New SqlParameter
            Dim PrmCmpId As New SqlParameter
            Dim PrmCompanyId As New SqlParameter
            Dim DS_Company_Header As New DataSet

            ' Val of the company box's Tag gives the selected company id; a missing or non-numeric
            ' Tag yields 0, which the procedure receives unchanged.
            PrmCmpId.ParameterName = "@Company_Id"
            PrmCmpId.DbType = DbType.Int64
            PrmCmpId.Value = Val(TextBoxCompany.Tag)
            objParam(0) = PrmCmpId
            ' The service returns an XML node whose OuterXml is parsed back into a DataSet; the
            ' three checks below cover a null result, no tables and no rows, so that Rows(0) below
            ' always exists.
            strdoc = WS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", objParam).OuterXml()
            DS_Company_Header = GetDataSet(strdoc, "")
                If DS_Company_Header Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If DS_Company_Header.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If DS_Company_Header.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If

                ' Joins the first header row into one line, e.g. Address1 "A1", Address2 "A2",
                ' City "C" and Zip_Code "Z" give "A1,A2,C - Z"; the value is stored in the shared
                ' companyAddress field and sent to the report as CompanyAddress.
                companyAddress = Trim(DS_Company_Header.Tables(0).Rows(0).Item("Address1")) & "," & _
                                 Trim(DS_Company_Header.Tables(0).Rows(0).Item("Address2")) & "," & _
                                 Trim(DS_Company_Header.Tables(0).Rows(0).Item("City")) & " - " & _
                                Trim(DS_Company_Header.Tables(0).Rows(0).Item("Zip_Code"))

                PrmStrCond.ParameterName = "@StrCond"
                PrmStrCond.DbType = DbType.String
                ' Tag "All" picks the unrestricted condition; any other Tag value, including
                ' Nothing, falls through to the pending-delivery condition.
                If Me.Tag = "All" Then
                    PrmStrCond.Value = Condition("All")
                Else
                    PrmStrCond.Value = Condition("PendingDC")
                End If
                ' This procedure takes the company id under the name @CompanyId, unlike the header
                ' procedure's @Company_Id, so a separate parameter object carries the same value.
                PrmCompanyId.ParameterName = "@CompanyId"
                PrmCompanyId.DbType = DbType.Int64
                PrmCompanyId.Value = Val(TextBoxCompany.Tag)

                ' Replaces the one-element array used for the header call with the two parameters
                ' the detail procedure expects.
                objParam = {PrmStrCond, PrmCompanyId}
                strdoc = WS.FillDatasetFromProcedure("USP_Delivery_Challan_Details_Report", objParam).OuterXml()
                ds = GetDataSet(strdoc, "")
                If ds Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If

                Dim frmRep As New frmRDLCReportViewer
                ' The report definition is read from the RDLC subfolder of the startup directory,
                ' so the file must sit beside the executable.
                Dim ApplPath As String = Application.StartupPath + "\RDLC\DeliveryChallanReport.rdlc"
                frmRep.ReportViewer1.LocalReport.ReportPath = ApplPath

                Dim rparam As New Microsoft.Reporting.WinForms.ReportParameter
                rparam.Name = "CompanyName"
                rparam.Values.Add(Trim(TextBoxCompany.Text))
                Dim rparam1 As New Microsoft.Reporting.WinForms.ReportParameter
                rparam1.Name = "CompanyAddress"
                rparam1.Values.Add(Trim(companyAddress))
                Dim rparam2 As New Microsoft.Reporting.WinForms.ReportParameter
                rparam2.Name = "ReportHeading"
                If Me.Tag = "All" Then
                    ' When the date-type combo is at index 1, the heading repeats the from date,
                    ' so a single day D1 reads "Between  D1  and  D1"; any other index closes the
                    ' range with the to date.
                    rparam2.Values.Add("Delivery Note Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
                Else
                    rparam2.Values.Add(" Pending Delivery Note Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
                End If

                Dim rparam3 As New Microsoft.Reporting.WinForms.ReportParameter
                rparam3.Name = "CustomerName"
                ' A Tag of 0 means no customer is selected, and a single space is sent so the
                ' customer line prints blank.
                If Val(TextBoxCustomer.Tag) = 0 Then
                    rparam3.Values.Add(" ")
                Else
                    rparam3.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
                End If

                Dim paramcoll As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
                paramcoll.Add(rparam)
                paramcoll.Add(rparam1)
                paramcoll.Add(rparam2)
                paramcoll.Add(rparam3)

                ' The data source name must match the dataset name defined inside
                ' DeliveryChallanReport.rdlc, and each name in paramcoll must match a parameter
                ' declared in that report, or the viewer raises an error.
                frmRep.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Delivery_Challan_Report_USP_Delivery_Challan_Details_Report", ds.Tables(0)))
                frmRep.ReportViewer1.LocalReport.SetParameters(paramcoll)
                frmRep.ShowInTaskbar = True
                ' Percent mode must be set for ZoomPercent to take effect, giving a fixed 100
                ' percent view.
                frmRep.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
                frmRep.ReportViewer1.ZoomPercent = 100
                ' Data and parameters are attached before RefreshReport and Show, so the first
                ' render already uses them.
                frmRep.ReportViewer1.RefreshReport()
                frmRep.Show()

        Catch ex As Exception
            ' Any exception thrown before Show ends up here as a message box, so no viewer window
            ' opens.
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "CustomerOutstanding_Summary_Report"

    ''' <summary>
    ''' Same flow as DC_Report for the outstanding receipts summary, with a single fixed condition
    ''' and no all/pending switch.
    ''' </summary>
    Private Function CustomerOutstanding_Summary_Report()
        Try
            Dim strdoc As String
            Dim xmlDoc As New XmlDocument
            Dim WS As New WovenService

            Dim ds As New DataSet

            Dim objParam(0) As SqlParameter

            Dim PrmStrCond As New SqlParameter
            Dim PrmCmpId As New SqlParameter


            Dim DS_Company_Header As New DataSet

            PrmCmpId.ParameterName = "@Company_Id"
            PrmCmpId.DbType = DbType.Int64
            PrmCmpId.Value = Val(TextBoxCompany.Tag)
            objParam(0) = PrmCmpId
            strdoc = WS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", objParam).OuterXml()
            DS_Company_Header = GetDataSet(strdoc, "")
            If DS_Company_Header Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DS_Company_Header.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DS_Company_Header.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            companyAddress = Trim(DS_Company_Header.Tables(0).Rows(0).Item("Address1")) & "," & _
                             Trim(DS_Company_Header.Tables(0).Rows(0).Item("Address2")) & "," & _
                             Trim(DS_Company_Header.Tables(0).Rows(0).Item("City")) & " - " & _
                            Trim(DS_Company_Header.Tables(0).Rows(0).Item("Zip_Code"))


            PrmStrCond.ParameterName = "@StrCond"
            PrmStrCond.DbType = DbType.String
            PrmStrCond.Value = Condition("CustomerOutstandingSummary")

            ' Reuses PrmCmpId, so this procedure receives the company id under the name
            ' @Company_Id rather than @CompanyId.
            objParam = {PrmStrCond, PrmCmpId}
            strdoc = WS.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Summary_Report", objParam).OuterXml()
            ds = GetDataSet(strdoc, "")
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim frmRep As New frmRDLCReportViewer
            Dim ApplPath As String = Application.StartupPath + "\RDLC\SalesOutstandingReceiptsSummaryReport.rdlc"
            frmRep.ReportViewer1.LocalReport.ReportPath = ApplPath

            Dim rparam As New Microsoft.Reporting.WinForms.ReportParameter
            rparam.Name = "CompanyName"
            rparam.Values.Add(Trim(TextBoxCompany.Text))
            Dim rparam1 As New Microsoft.Reporting.WinForms.ReportParameter
            rparam1.Name = "CompanyAddress"
            rparam1.Values.Add(Trim(companyAddress))
            Dim rparam2 As New Microsoft.Reporting.WinForms.ReportParameter
            rparam2.Name = "ReportHeading"
            ' The closing date follows the same rule as in DC_Report: combo index 1 repeats the
            ' from date.
            rparam2.Values.Add("Outstanding Receipts(Summary) Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim rparam3 As New Microsoft.Reporting.WinForms.ReportParameter
            rparam3.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                rparam3.Values.Add(" ")
            Else
                rparam3.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim paramcoll As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            paramcoll.Add(rparam)
            paramcoll.Add(rparam1)
            paramcoll.Add(rparam2)
            paramcoll.Add(rparam3)

            ' This name must match the dataset inside SalesOutstandingReceiptsSummaryReport.rdlc
            ' for the table to bind.
            frmRep.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Summary_Report_USP_Sales_Outstanding_Receipt_Summary_Report", ds.Tables(0)))
            frmRep.ReportViewer1.LocalReport.SetParameters(paramcoll)
            frmRep.ShowInTaskbar = True
            frmRep.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frmRep.ReportViewer1.ZoomPercent = 100
            frmRep.ReportViewer1.RefreshReport()
            frmRep.Show()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "Payment Receipt Details Report"

    ''' <summary>
    ''' Payment receipts report; after fetching its rows, it rewrites each row's SalesBillNo with
    ''' the bill numbers joined by the helper, then binds the table.
    ''' </summary>
    Private Function PaymentReceiptDetails_Report()
        Try
            Dim strdoc As String
            Dim xmlDoc As New XmlDocument
            Dim WS As New WovenService

            Dim ds As New DataSet

            Dim objParam(0) As SqlParameter

            Dim PrmStrCond As New SqlParameter
            Dim PrmCmpId As New SqlParameter


            Dim DS_Company_Header As New DataSet

            PrmCmpId.ParameterName = "@Company_Id"
            PrmCmpId.DbType = DbType.Int64
            PrmCmpId.Value = Val(TextBoxCompany.Tag)
            objParam(0) = PrmCmpId
            strdoc = WS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", objParam).OuterXml()
            DS_Company_Header = GetDataSet(strdoc, "")
            If DS_Company_Header Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DS_Company_Header.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DS_Company_Header.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            companyAddress = Trim(DS_Company_Header.Tables(0).Rows(0).Item("Address1")) & "," & _
                             Trim(DS_Company_Header.Tables(0).Rows(0).Item("Address2")) & "," & _
                             Trim(DS_Company_Header.Tables(0).Rows(0).Item("City")) & " - " & _
                            Trim(DS_Company_Header.Tables(0).Rows(0).Item("Zip_Code"))

            PrmStrCond.ParameterName = "@StrCond"
            PrmStrCond.DbType = DbType.String
            ' The same "PaymentReceiptDetails" key is used by the helper, so both queries work
            ' from the same condition.
            PrmStrCond.Value = Condition("PaymentReceiptDetails")


            objParam = {PrmStrCond, PrmCmpId}
            strdoc = WS.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", objParam).OuterXml()
            ds = GetDataSet(strdoc, "")
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If


            ' For each receipt row, the helper returns the bill numbers tied to its
            ' Payment_Receipt_Id; for example, bills "S1" and "S2" give "S1,S2". The helper runs
            ' its query again for each row.
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ds.Tables(0).Rows(i).Item("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(Val(ds.Tables(0).Rows(i).Item("Payment_Receipt_Id"))))
            Next
            ' AcceptChanges commits the rewritten SalesBillNo values, so the rows are bound with
            ' no pending edits.
            ds.AcceptChanges()

            Dim frmRep As New frmRDLCReportViewer
            Dim ApplPath As String = Application.StartupPath + "\RDLC\PaymentReceiptDetails.rdlc"
            frmRep.ReportViewer1.LocalReport.ReportPath = ApplPath

            Dim rparam As New Microsoft.Reporting.WinForms.ReportParameter
            rparam.Name = "CompanyName"
            rparam.Values.Add(Trim(TextBoxCompany.Text))
            Dim rparam1 As New Microsoft.Reporting.WinForms.ReportParameter
            rparam1.Name = "CompanyAddress"
            rparam1.Values.Add(Trim(companyAddress))
            Dim rparam2 As New Microsoft.Reporting.WinForms.ReportParameter
            rparam2.Name = "ReportHeading"
            rparam2.Values.Add("Payment Receipt Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim rparam3 As New Microsoft.Reporting.WinForms.ReportParameter
            rparam3.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                rparam3.Values.Add(" ")
            Else
                rparam3.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim paramcoll As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            paramcoll.Add(rparam)
            paramcoll.Add(rparam1)
            paramcoll.Add(rparam2)
            paramcoll.Add(rparam3)

            ' The name must match the dataset declared in PaymentReceiptDetails.rdlc.
            frmRep.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", ds.Tables(0)))
            frmRep.ReportViewer1.LocalReport.SetParameters(paramcoll)
            frmRep.ShowInTaskbar = True
            frmRep.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frmRep.ReportViewer1.ZoomPercent = 100
            frmRep.ReportViewer1.RefreshReport()
            frmRep.Show()


        Catch ex As Exception
            ' Exceptions rethrown by RetSalesBillNo_PaymentReceiptDetails_Report during the row
            ' loop also land here, and the viewer is then not shown.
            MsgBox(ex.Message)
        End Try
    End Function

#End Region

#Region "RetSalesBillNo_PaymentReceiptDetails_Report"

    ''' <summary>
    ''' Returns a comma-separated list of the SalesBillNo values linked to one payment receipt, or
    ''' an empty string when no row matches.
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(ByVal PaymentReceiptId As Integer) As String
        Try
            Dim strdoc As String
            Dim xmlDoc As New XmlDocument
            Dim WS As New WovenService

            Dim ds As New DataSet

            Dim objParam(0) As SqlParameter
            Dim PrmStrCond As New SqlParameter
            Dim SalesBillNoStr As String = ""

            PrmStrCond.ParameterName = "@StrCond"
            PrmStrCond.DbType = DbType.String
            ' Uses the same condition key as the main payment report; the rows for one receipt are
            ' then picked out in memory by id.
            PrmStrCond.Value = Condition("PaymentReceiptDetails")


            objParam = {PrmStrCond}
            ' Only @StrCond is passed here; no company id is sent to this procedure.
            strdoc = WS.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", objParam).OuterXml()
            ds = GetDataSet(strdoc, "")
            ' If any of these checks fails, Exit Function leaves the return value as Nothing, and
            ' the caller's Trim turns that into an empty string.
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim Drow() As DataRow

            ' DataTable.Select keeps only the rows whose Payment_Receipt_Id equals the given id;
            ' the id is written into the filter expression as a quoted literal.
            Drow = ds.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")


            ' Each match is appended with a trailing comma, building "S1," and then "S1,S2,".
            For i As Integer = 0 To Drow.Length - 1
                SalesBillNoStr = SalesBillNoStr & Trim(Drow(i).Item("SalesBillNo")) & ","
            Next
            ' The guard skips trimming when nothing matched, because Strings.Left with a length of
            ' -1 would throw; when there are matches, it drops the final comma, so "S1,S2,"
            ' becomes "S1,S2".
            If SalesBillNoStr.Length > 0 Then
                SalesBillNoStr = Strings.Left(SalesBillNoStr, SalesBillNoStr.Length - 1)
            End If

            ' Assigning to the function name sets the return value. An exception is passed to the
            ' caller.
            RetSalesBillNo_PaymentReceiptDetails_Report = SalesBillNoStr

        Catch ex As Exception
            ' A bare Throw keeps the original stack trace, and PaymentReceiptDetails_Report's
            ' handler then shows the message.
            Throw

        End Try
    End Function

#End Region

End Class
End Namespace
