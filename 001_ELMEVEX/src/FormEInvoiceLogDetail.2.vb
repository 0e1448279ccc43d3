' Lookup helpers, a tax-rate loader, a filter builder and two report printers for this form. The
' customer and company help routines put the chosen name in each text box's Text and its id in its
' Tag. Condition turns those Tag ids, the date pickers, the date-type combo and
' CommonMessages.ReportType into an SQL fragment, which is passed as @StrCond to stored procedures
' through WovenService. Each report method first loads the company header by id into
' companyAddress, then runs its own procedure, and stops with "Records Not Found" when no rows
' come back. Otherwise it opens an RDLC viewer on the first result table, with company, address,
' heading and customer parameters. The fields StrCond, companyAddress, TAX1 and TAX2 hold state
' shared across these methods.
Namespace ELMEVEX
Partial Public Class FormEInvoiceLogDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Condition reads only this box's Tag, as the INVID filter, not its Text; a Tag whose Val is 0
    ''' adds no bill filter.
    ''' </summary>
    Private WithEvents TextboxBillNo As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Opens the customer search with a filter that depends on the user's Customer_Log flag. A
    ''' confirmed pick writes the name to TextBoxCustomer.Text and the numeric id to
    ''' TextBoxCustomer.Tag, which Condition and the report headings read later.
    ''' </summary>
    Private Sub Customer_Help()
        Dim strFindQuery As String = ""
        Dim HelpCust As New clsGblSearch
        Dim RetCust As New clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Only "N" and "Y" are handled; any other flag value leaves the customer box
            ' unchanged.
            If Trim(gblUserDet.Customer_Log) = "N" Then
                ' With ReportType "R", customers of Type 'B' are hidden; with any other report
                ' type, those of Type 'A' are hidden.
                If UCase(CommonMessages.ReportType) = "R" Then

                    strFindQuery = strFindQuery & " And tc.Type<>'B' "
                Else
                    strFindQuery = strFindQuery & " And tc.Type<>'A' "
                End If
                strFindQuery = strFindQuery & " and tc.Active = 'Y'"
                ' The company id comes from TextBoxCompany.Tag, so the company should be picked
                ' first. With a Tag of 0, the clause matches Company_Id = 0 or Common=1 rows only.
                strFindQuery = strFindQuery & " and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) "
                strFindQuery = strFindQuery & " and GroupName = 'Sundry Debtors'"

                ' Each clause begins with " And"/" and", so the search routine must append this
                ' text after a WHERE of its own. The third argument is passed empty.
                RetCust = HelpCust.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), strFindQuery, "")
                If RetCust.Ret = True Then
                    TextBoxCustomer.Text = Trim(RetCust.Customer_Name)
                    TextBoxCustomer.Tag = Val(RetCust.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                ' Here the filter starts without a leading "and". That differs from the "N"
                ' branch, because it goes to ELMEVEX_CustomerandLogHelp and is limited to the
                ' current gblUserId.
                strFindQuery = " Customer_Log = 'Y' "
                strFindQuery = strFindQuery & " and userID = " & Val(gblUserId)
                RetCust = HelpCust.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCustomer.Text), strFindQuery)
                If RetCust.Ret = True Then
                    TextBoxCustomer.Text = Trim(RetCust.Customer_Name)
                    TextBoxCustomer.Tag = Val(RetCust.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub Company_Help()
        Dim strFindQuery As String = ""
        Dim HelpCompany As New clsGblSearch
        Dim RetCompany As New clsGblSearch.ELMEVEX_CompanyType
        Try
            strFindQuery = strFindQuery & " and Active = 'Y'"
            RetCompany = HelpCompany.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), strFindQuery)
            If RetCompany.Ret = True Then
                TextBoxCompany.Text = Trim(RetCompany.Company_Name)
                TextBoxCompany.Tag = Val(RetCompany.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Loads at most two distinct 'V' tax percentages, in ascending order, into TAX1 and TAX2, so
    ''' TAX1 is always the lower rate.
    ''' </summary>
    Private Sub Get_Tax_Master()
        Dim Sql As String
        Dim xmlstr As String
        Dim WovenBizClass As New WovenServ.WovenService
        Dim DS As New DataSet
        Dim ZeroValue = "0.00"
        ' Both rates are reset before the query, so every early Exit Sub or error leaves them at 0
        ' and never keeps the previous values.
        TAX1 = 0
        TAX2 = 0
        Try

            ' The query has no parameters; the result comes back as XML from ExecuteQuery and is
            ' handed to GetDataSet.
            Sql = " select distinct Tax_Percentage from ELMEVEX_TAX_MST T,ELMEVEX_CUSTOMER_MST CM where 1=1 and LedgerId=Customer_Id and Group_Id =11 and T.Active='Y' and Tax_Type = 'V' order by Tax_Percentage "
            xmlstr = WovenBizClass.ExecuteQuery(Trim(Sql)).OuterXml
            DS = GetDataSet(xmlstr, "")
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count = 0 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            If DS Is Nothing = False Then
                If DS.Tables.Count > 0 Then
                    If DS.Tables(0).Rows.Count > 0 Then
                        ' One row gives TAX1 only, e.g. 5 formats to "5.00" and TAX2 = 0. Two rows
                        ' fill both. Three or more rows match neither case, so both stay 0 from
                        ' the reset above.
                        Select Case Val(DS.Tables(0).Rows.Count)
                            Case 1
                                TAX1 = Format(Val(DS.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(DS.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(DS.Tables(0).Rows(1).Item("Tax_Percentage")), "#0.00")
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
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Builds a SQL fragment where each clause starts with " and", so it can be appended to an
    ''' existing WHERE. "All" and "PendingDC" (the delivery note report), the outstanding and payment
    ''' receipt reports and "EInvoiceLogDetail" add clauses. Any other name returns an empty string.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' StrCond is a form field, cleared here on every call, so the returned fragment never
        ' carries clauses from an earlier report.
        StrCond = ""
        Select Case RptName
            Case "All", "PendingDC"
                ' A customer Tag of 0 means none was chosen, and no customer clause is added. The
                ' branch clause is skipped the same way.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and DCH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and DCH.CBranch_Id = " & Val(txtBranchName.Tag)
                ' Example: customer Tag 12, no branch and ReportType "S" give " and
                ' DCH.Customer_Id = 12 and DCH.Type = 'S'", followed by the date clause.
                StrCond = StrCond & " and DCH.Type = '" & Trim(CommonMessages.ReportType) & "'"
                ' SelectedIndex 1 filters on the single From date. Any other index uses the
                ' From–To range, which the report headings mirror.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Delivery_Chellan_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Delivery_Chellan_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' PendingDC keeps only challans with at least one detail row whose Invoice_Raised
                ' is 'N'.
                If RptName = "PendingDC" Then StrCond = StrCond & " and DCH.Delivery_Chellan_Id in (select Delivery_Chellan_Id from ELMEVEX_Delivery_Chellan_Detail where Invoice_Raised = 'N')"
            Case "CustomerOutstandingSummary", "CustomerOutstandingReceipts"
                ' The sales bills (SBH) of the customer, type and dates, as the reports' own prints (FormLineReport) pick them.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(CommonMessages.ReportType) & "'"
                ' For the receipts report, a nonzero delay-days value replaces the date filter
                ' entirely. For example, 30 keeps bills dated no more than 30 days before the
                ' server's current date, whatever the pickers show.
                If RptName = "CustomerOutstandingReceipts" And Val(TextBoxdelaydays.Text) <> 0 Then
                    StrCond = StrCond & " And  DATEDIFF(day, SBH.Sales_Bill_Date, getdate()) <= " & Val(TextBoxdelaydays.Text)
                ElseIf ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' An ORDER BY is appended here, so the stored procedure must place @StrCond at the
                ' very end of its statement. The same holds for EInvoiceLogDetail.
                If RptName = "CustomerOutstandingReceipts" Then StrCond = StrCond & " order by CM.Customer_Name,SBH.Sales_Bill_No "
            Case "CustomerOutstandingReceiptsLEDGER"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and T.LedgerId = " & Val(TextBoxCustomer.Tag)
                ' The ledger variant always uses the date range and ignores ComboBoxDateType. It
                ' compares the yyyymmdd text of Trans_Date, so the time of day does not matter.
                StrCond = StrCond & " and  convert(varchar(10),T.Trans_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            Case "PaymentReceiptDetails"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and PRH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and PRH.Type = '" & Trim(CommonMessages.ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

            Case "EInvoiceLogDetail"

                ' Unlike the other cases, no clause is mandatory here. With no company, no bill,
                ' and Cmbpaymentmode at index 0, only the date filter and ordering remain.
                If Val(TextBoxCompany.Tag) <> 0 Then
                    StrCond = StrCond & " and Company_id = " & Val(TextBoxCompany.Tag)
                End If
                If Val(TextboxBillNo.Tag) <> 0 Then
                    StrCond = StrCond & " and INVID = " & Val(TextboxBillNo.Tag)
                End If
                With ComboBoxDateType
                    If .SelectedIndex = 1 Then
                        ' Style 112 renders RequestDate as yyyymmdd text without time, so a whole
                        ' day matches. This branch parses the picker's displayed Text, while the
                        ' range branch uses its Value.
                        StrCond = StrCond & " and CONVERT(VARCHAR(10),RequestDate,112) = '" & DtToYMD(CDate(DateTimePickerFromDate.Text)) & "'"

                    Else
                        StrCond = StrCond & " and  CONVERT(VARCHAR(10),RequestDate,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                    End If
                End With
                ' Index 1 selects sales, index 2 the challan VTYPE, index 3 credit notes, and
                ' index 0 adds no type filter. The literals must match the stored VTYPE text
                ' exactly.
                If Cmbpaymentmode.SelectedIndex = 1 Then
                    StrCond = StrCond & " and VTYPE='SALES'"
                ElseIf Cmbpaymentmode.SelectedIndex = 2 Then
                    StrCond = StrCond & " and VTYPE='DELIVEY CHALLAN'"
                ElseIf Cmbpaymentmode.SelectedIndex = 3 Then
                    StrCond = StrCond & " and VTYPE='CREDIT NOTE'"
                End If

                ' Newest requests come first, by descending ReqId.
                StrCond = StrCond & " order by  ReqId desc "

        End Select
        Return StrCond
    End Function
    ''' <summary>
    ''' Prints the delivery note report. Me.Tag "All" lists every challan in the filter; any other
    ''' Tag lists only pending ones, and the heading text follows the same choice.
    ''' </summary>
    Private Function DC_Report()
        Try
            Dim XmlStr, SqlStr As String
            Dim ApXDoc As New Xml.XmlDocument
            Dim ApService As New WovenServ.WovenService
            Dim ApParam() As WovenServ.SqlParameter
            Dim Ds As New DataSet
            Dim apParam_StrCond As New WovenServ.SqlParameter
            Dim ApParam_Company_Id As New WovenServ.SqlParameter
            Dim apParam_CompanyId As New WovenServ.SqlParameter
            Dim Company_Dt As New DataSet

            ' The header procedure expects @Company_Id. The challan procedure below gets a
            ' separate parameter named @CompanyId holding the same value.
            ApParam_Company_Id.ParameterName = "@Company_Id"
            ApParam_Company_Id.DbType = WovenServ.DbType.Int64
            ApParam_Company_Id.Value = Val(TextBoxCompany.Tag)
            ApParam = New WovenServ.SqlParameter() {ApParam_Company_Id}
            XmlStr = ApService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", ApParam).OuterXml
            Company_Dt = GetDataSet(XmlStr, "")
            If Company_Dt Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If Company_Dt.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            If Company_Dt.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function

            ' The address is built as "Address1,Address2,City - Zip_Code" from the first header
            ' row and kept in the companyAddress field for the CompanyAddress report parameter.
            companyAddress = Trim(Company_Dt.Tables(0).Rows(0).Item("Address1")) & "," & _
                             Trim(Company_Dt.Tables(0).Rows(0).Item("Address2")) & "," & _
                             Trim(Company_Dt.Tables(0).Rows(0).Item("City")) & " - " & _
                             Trim(Company_Dt.Tables(0).Rows(0).Item("Zip_Code"))
            apParam_StrCond.ParameterName = "@StrCond"
            apParam_StrCond.DbType = WovenServ.DbType.String
            If Me.Tag = "All" Then
                apParam_StrCond.Value = Condition("All")
            Else
                apParam_StrCond.Value = Condition("PendingDC")
            End If
            apParam_CompanyId.ParameterName = "@CompanyId"
            apParam_CompanyId.DbType = WovenServ.DbType.Int64
            apParam_CompanyId.Value = Val(TextBoxCompany.Tag)

            ' The header parameter array is replaced, so only the filter and @CompanyId go to the
            ' challan procedure.
            ApParam = New WovenServ.SqlParameter() {apParam_StrCond, apParam_CompanyId}
            SqlStr = ApService.FillDatasetFromProcedure("USP_Delivery_Challan_Details_Report", ApParam).OuterXml
            Ds = GetDataSet(SqlStr, "")
            ' Any of these three empty cases shows the message and returns before a viewer form is
            ' created.
            If Ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If Ds.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            If Ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function


            Dim FrmRptView As New frmRDLCReportViewer
            ' The report file is loaded from an RDLC folder under the application's startup
            ' directory.
            Dim rptView As String = System.Windows.Forms.Application.StartupPath & "\RDLC\DeliveryChallanReport.rdlc"
            FrmRptView.ReportViewer1.LocalReport.ReportPath = rptView
            Dim ReportParam As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam.Name = "CompanyName"
            ReportParam.Values.Add(Trim(TextBoxCompany.Text))
            Dim ReportParam1 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam1.Name = "CompanyAddress"
            ReportParam1.Values.Add(Trim(companyAddress))
            Dim ReportParam12 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam12.Name = "ReportHeading"
            If Me.Tag = "All" Then

                ' With single-date mode, both ends of the heading show the From date, e.g.
                ' "Between X and X".
                ReportParam12.Values.Add("Delivery Note Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Else
                ReportParam12.Values.Add(" Pending Delivery Note Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            End If

            Dim ReportParam_Customer As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam_Customer.Name = "CustomerName"
            ' A single space keeps the CustomerName parameter non-empty when no customer was
            ' chosen.
            If Val(TextBoxCustomer.Tag) = 0 Then
                ReportParam_Customer.Values.Add(" ")
            Else
                ReportParam_Customer.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
            End If


            Dim rptParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            rptParams.Add(ReportParam)
            rptParams.Add(ReportParam1)
            rptParams.Add(ReportParam12)
            rptParams.Add(ReportParam_Customer)
            ' The data source name must equal the dataset name defined inside the RDLC, or the
            ' report cannot bind its table.
            FrmRptView.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Delivery_Challan_Report_USP_Delivery_Challan_Details_Report", Ds.Tables(0)))
            ' Every name set here must exist as a parameter in the RDLC. A mismatch raises an
            ' exception, which the Catch reports by message box.
            FrmRptView.ReportViewer1.LocalReport.SetParameters(rptParams)
            FrmRptView.ShowInTaskbar = True
            FrmRptView.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            FrmRptView.ReportViewer1.ZoomPercent = 100
            FrmRptView.ReportViewer1.RefreshReport()
            ' Show is non-modal, so this form stays usable and each run opens another viewer.
            FrmRptView.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Prints the outstanding receipts summary, using the same header, check and viewer steps as
    ''' DC_Report, but with the sales bill filter and its own procedure and RDLC.
    ''' </summary>
    Private Function CustomerOutstanding_Summary_Report()
        Try
            Dim XmlStr, SqlStr As String
            Dim ApXDoc As New Xml.XmlDocument
            Dim ApService As New WovenServ.WovenService
            Dim ApParam() As WovenServ.SqlParameter
            Dim Ds As New DataSet
            Dim apParam_StrCond As New WovenServ.SqlParameter
            Dim ApParam_Company_Id As New WovenServ.SqlParameter
            Dim Company_Dt As New DataSet

            ApParam_Company_Id.ParameterName = "@Company_Id"
            ApParam_Company_Id.DbType = WovenServ.DbType.Int64
            ApParam_Company_Id.Value = Val(TextBoxCompany.Tag)
            ApParam = New WovenServ.SqlParameter() {ApParam_Company_Id}
            XmlStr = ApService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", ApParam).OuterXml
            Company_Dt = GetDataSet(XmlStr, "")
            If Company_Dt Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If Company_Dt.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            If Company_Dt.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function

            companyAddress = Trim(Company_Dt.Tables(0).Rows(0).Item("Address1")) & "," & _
                             Trim(Company_Dt.Tables(0).Rows(0).Item("Address2")) & "," & _
                             Trim(Company_Dt.Tables(0).Rows(0).Item("City")) & " - " & _
                             Trim(Company_Dt.Tables(0).Rows(0).Item("Zip_Code"))
            apParam_StrCond.ParameterName = "@StrCond"
            apParam_StrCond.DbType = WovenServ.DbType.String
            apParam_StrCond.Value = Condition("CustomerOutstandingSummary")
            ' The @Company_Id parameter object used for the header call is reused here, so this
            ' procedure receives the company id under that name.
            ApParam = New WovenServ.SqlParameter() {apParam_StrCond, ApParam_Company_Id}

            SqlStr = ApService.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Summary_Report", ApParam).OuterXml
            Ds = GetDataSet(SqlStr, "")
            If Ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If Ds.Tables.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            If Ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            Dim FrmRptView As New frmRDLCReportViewer
            Dim rptView As String = System.Windows.Forms.Application.StartupPath & "\RDLC\SalesOutstandingReceiptsSummaryReport.rdlc"
            FrmRptView.ReportViewer1.LocalReport.ReportPath = rptView
            Dim ReportParam As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam.Name = "CompanyName"
            ReportParam.Values.Add(Trim(TextBoxCompany.Text))
            Dim ReportParam1 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam1.Name = "CompanyAddress"
            ReportParam1.Values.Add(Trim(companyAddress))

            Dim ReportParam12 As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam12.Name = "ReportHeading"
            ' The heading uses the date-type choice the same way as the delivery note report, and
            ' shows the From date twice in single-date mode.
            ReportParam12.Values.Add("Outstanding Receipts(Summary) Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim ReportParam_Customer As Microsoft.Reporting.WinForms.ReportParameter = New Microsoft.Reporting.WinForms.ReportParameter
            ReportParam_Customer.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                ReportParam_Customer.Values.Add(" ")
            Else
                ReportParam_Customer.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If
            Dim rptParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            rptParams.Add(ReportParam)
            rptParams.Add(ReportParam1)
            rptParams.Add(ReportParam12)
            rptParams.Add(ReportParam_Customer)
            ' This name must match the dataset defined in
            ' SalesOutstandingReceiptsSummaryReport.rdlc.
            FrmRptView.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Summary_Report_USP_Sales_Outstanding_Receipt_Summary_Report", Ds.Tables(0)))
            FrmRptView.ReportViewer1.LocalReport.SetParameters(rptParams)
            FrmRptView.ShowInTaskbar = True
            FrmRptView.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            FrmRptView.ReportViewer1.ZoomPercent = 100
            FrmRptView.ReportViewer1.RefreshReport()
            FrmRptView.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
