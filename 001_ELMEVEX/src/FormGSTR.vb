' Builds a GSTR summary of purchase receipts for one company, with an optional supplier, an
' optional purchase bill and an optional date range, and shows it either as an RDLC report on
' screen or as an Excel sheet. Each picker puts the display text in its text box and the numeric
' id in the box's Tag. The KeyUp handlers clear both when the box is emptied. The report code
' reads only the Tags, through Val, so a blank Tag gives 0 and drops that filter. Both GSTR
' outputs build the same " and ..." condition, send it as @Strcon to USP_GSTR_Report, count
' suppliers and receipts on the client, and then show or write the returned rows. A separate
' sales-register export reads a company header and bill rows from two procedures, takes its date
' filter from Condition and its rates from TAX1/TAX2, and writes a fourteen-column workbook with
' total formulas.
Namespace ELMEVEX
Public Class FormGSTR
    Public DbParameter As SqlClient.SqlParameter
    ''' <summary>
    ''' Holds the condition text that Condition builds and returns. ClearText empties it, and each
    ''' Condition call rebuilds it from scratch.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Holds the company address. The Activated handler rebuilds it from gblCompDet each time the
    ''' form gains focus. ExcelSalesRegisterPrint replaces it with the address from
    ''' USP_COMPANY_Header_RdlcPrint and writes it to row 2 of the sales register.
    ''' </summary>
    Private companyAddress As String
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal

    ''' <summary>
    ''' Resets the form to its starting state and puts back the company from the global company
    ''' details. Load calls it, and so does the Cancel button, so Cancel also drops any picked
    ''' supplier, bill and date choices.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        Call Enable_Disable_Controls(False)
        Me.txtCustomer.Focus()
        ' The company name goes to Text and its id goes to Tag. Every report filter reads the Tag,
        ' so the two must always be set together.
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Clears the selection fields. The reports filter on the Tags, so a Tag must be reset together
    ''' with its text, or a stale id would still filter the next report.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' Both pickers start on gDate, so with the default custom range a fresh form reports a
        ' single day.
        Me.DateTimePickerFromDate.Value = gDate
        Me.DateTimePickerToDate.Value = gDate
        Me.txtCustomer.Text = ""
        txtCustomer.Tag = ""
        ' When the index actually changes, setting SelectedIndex raises
        ' ComboBoxDateType_SelectedIndexChanged, and its index-0 branch re-enables both pickers.
        ComboBoxDateType.SelectedIndex = 0
        chkExcel.Visible = True
        ' The date filter is on by default; unticking it makes the GSTR reports ignore both
        ' pickers.
        ChkFromDate.Checked = True
        txtInvoiceNo.Text = ""
        txtInvoiceNo.Tag = ""
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub
    ''' <summary>
    ''' Opens the shared search helper for customers, starting from the typed text. The condition
    ''' limits the list to active rows of the company in txtCompany.Tag and to the group given
    ''' below. When the helper returns Ret = True, the name fills the box and the id fills the Tag.
    ''' Otherwise both stay as they were. Any exception is shown in a message box and the fields are
    ''' left untouched.
    ''' </summary>
    Private Sub Customer_Help()
        Dim Cond As String = ""
        Dim obj As New clsGblSearch
        Dim pELMEVEX_CustomerType As clsGblSearch.ELMEVEX_CustomerType
        pELMEVEX_CustomerType = New clsGblSearch.ELMEVEX_CustomerType
        Try

            Cond = Cond + "and tc.Active = 'Y'"

            ' The company filter uses the current company Tag, so the company should be chosen
            ' first. With a blank Tag, Val gives 0.
            Cond = Cond & " and Company_Id =" & Val(txtCompany.Tag)
            Cond = Cond & " and tc.Group_Id=23 "

            pELMEVEX_CustomerType = obj.ELMEVEX_CustomerHelp(Trim(txtCustomer.Text), Cond, "")
            If pELMEVEX_CustomerType.Ret = True Then
                ' Only a confirmed pick (Ret = True) changes the fields, so closing the helper
                ' without choosing keeps the earlier supplier.
                txtCustomer.Text = Trim(pELMEVEX_CustomerType.Customer_Name)
                txtCustomer.Tag = Val(pELMEVEX_CustomerType.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the search helper for active companies, starting from the typed text. A confirmed pick
    ''' replaces the company name and its id. The id in Tag then drives every filter on the form,
    ''' including the customer and bill pickers.
    ''' </summary>
    Private Sub Company_Help()
        Dim Cond As String = ""
        Dim obj As New clsGblSearch
        Dim pELMEVEX_CompanyType As clsGblSearch.ELMEVEX_CompanyType
        pELMEVEX_CompanyType = New clsGblSearch.ELMEVEX_CompanyType
        Try

            Cond = Cond & " and Active = 'Y'"

            ' Only the active-row condition is passed; no company or group limit applies here,
            ' unlike Customer_Help.
            pELMEVEX_CompanyType = obj.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), Cond)

            If pELMEVEX_CompanyType.Ret = True Then
                txtCompany.Text = Trim(pELMEVEX_CompanyType.Company_Name)
                txtCompany.Tag = Val(pELMEVEX_CompanyType.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the active tax rates for the global fiscal year into TAX1 and TAX2. The rates come
    ''' back in ascending order, so TAX1 gets the lower rate and TAX2 the higher.
    ''' </summary>
    Private Sub Get_Tax_Master()

        Dim outputXml As String
        Dim query As String
        Dim svc As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim BillAmount As String = "0.00"
        ' Resetting first means that an empty result, a failed query or an exception leaves both
        ' rates at 0 rather than at values from an earlier run.
        TAX1 = 0
        TAX2 = 0
        Try

            ' The fiscal year is placed inside a quoted SQL literal, with each single quote
            ' doubled so the value stays one literal. ORDER BY Tax_Percentage puts the smallest
            ' rate in row 0.
            query = " select Tax_Percentage from ELMEVEX_TAX_MST Where Active='Y' and Fiscal_Year = '" & Replace(Trim(gblFiscalYear), "'", "''") & "'" & " order by Tax_Percentage "
            outputXml = svc.ExecuteQuery(Trim(query)).OuterXml
            ds = GetDataSet(outputXml, "")

            ' Each early exit keeps the zeros set above.
            If ds Is Nothing Then Exit Sub
            If ds.Tables.Count = 0 Then Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then Exit Sub

            If ds IsNot Nothing Then
                If ds.Tables.Count > 0 Then
                    If ds.Tables(0).Rows.Count > 0 Then
                        ' For example, rows of 5 and 12.5 give TAX1 = 5.00 and TAX2 = 12.50, and a
                        ' single row of 18 gives TAX1 = 18.00 and TAX2 = 0. Three or more rows
                        ' match no Case, so both keep the 0 from the reset.
                        Select Case Val(ds.Tables(0).Rows.Count)
                            Case 1
                                ' Format returns the rate as text with two decimals, and the
                                ' assignment converts that text back to Decimal.
                                TAX1 = Format(Val(ds.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(ds.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(ds.Tables(0).Rows(1)("Tax_Percentage")), "#0.00")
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
    ''' Builds a WHERE fragment over CustomerId, Status and LogbyDate for "ALL", "FAILED" and
    ''' "SUCCESSFUL"; "SalesRegister" limits the sales bills (SBH) to the screen's dates. Any other
    ''' name returns an empty string. StrCond is reset first so each call starts empty.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String

        StrCond = ""

        Select Case RptName
            Case "ALL"
                ' Val of a blank Tag is 0, so with no customer picked the fragment starts directly
                ' with the date part.
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                End If
                ' Index 1 is the "On" choice, which compares only against the from date. Every
                ' other index uses an inclusive BETWEEN from the from date to the to date. Style
                ' 112 turns LogbyDate into yyyymmdd text, so the time of day plays no part.
                If Me.ComboBoxDateType.SelectedIndex = 1 Then  'on date
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "FAILED"
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                End If
                ' The status test is an exact text match on the literal, so FAILED takes every row
                ' whose Status differs from it in any way, including in spelling or case, subject
                ' to the server's collation.
                StrCond = StrCond & " and Status <> '" & "Mail Sent Sucessfully" & "'"
                If Me.ComboBoxDateType.SelectedIndex = 1 Then  'on date
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "SUCCESSFUL"
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                End If
                ' SUCCESSFUL is the exact complement of FAILED: together they cover every row
                ' whose Status is not NULL.
                StrCond = StrCond & " and Status = '" & "Mail Sent Sucessfully" & "'"
                If Me.ComboBoxDateType.SelectedIndex = 1 Then  'on date
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "SalesRegister"
                ' The supplier and purchase bill chosen name no sales bill, so only the dates apply, as GSTR_Report takes them.
                If ChkFromDate.Checked Then StrCond = " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(Me.ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
        End Select
        ' The function result is the shared field, so StrCond keeps the last condition built until
        ' the next call or ClearText.
        Condition = StrCond
    End Function
    ''' <summary>
    ''' Fetches purchase-receipt rows from USP_GSTR_Report with the form's filters, counts distinct
    ''' suppliers and receipts, sums invoice value and cess, and opens GSTR_Summary.rdlc with those
    ''' four figures as parameters and the rows as its data. Error messages are shown and the method
    ''' returns; it returns no value.
    ''' </summary>
    Private Function GSTR_Report()

        Dim pReportName As String = ""
        Dim pOutputXml As String
        Dim pXmlDoc As Xml.XmlDocument
        Dim pservice As WovenServ.WovenService
        ' The procedure gets one parameter, so the array has one slot (index 0).
        Dim pSqlParam(0) As WovenServ.SqlParameter
        Dim pDataSet, pDataSet_SupplierCount, pDataSet_Report As DataSet
        Dim pXmlParam As WovenServ.SqlParameter
        Dim pDateparam As WovenServ.SqlParameter
        Dim pXmlParam1 As WovenServ.SqlParameter
        Dim ReportFileName As String

        Try

            pReportName = ""
            pXmlDoc = New Xml.XmlDocument
            pservice = New WovenServ.WovenService
            pDataSet = New DataSet
            pDataSet_SupplierCount = New DataSet
            pDataSet_Report = New DataSet

            pXmlParam = New WovenServ.SqlParameter
            pDateparam = New WovenServ.SqlParameter
            pXmlParam1 = New WovenServ.SqlParameter

            Dim PdtScanDetail As New DataSet

            ' Every fragment starts with " and " so it can follow a condition the procedure
            ' already has. Ids pass through Val, so only numbers reach the text. The company
            ' filter comes from txtCompany.Tag, the company chosen on the form.
            pReportName = " and prh.Company_Id =" & Val(txtCompany.Tag).ToString

            ' The customer box holds the supplier here: its Tag is compared with prh.Supplier_Id.
            If Not (Val(txtCustomer.Tag) = 0) Then
                pReportName += " and prh.Supplier_Id=" & Val(txtCustomer.Tag).ToString
            End If

            ' txtInvoiceNo.Tag holds the PurId chosen through POReceiptHelp. Choosing a bill also
            ' sets the supplier, so the two filters agree.
            If Not (Val(txtInvoiceNo.Tag) = 0) Then
                pReportName += " and  prh.PurId=" & Val(txtInvoiceNo.Tag).ToString
            End If

            ' The date filter applies only while ChkFromDate is ticked; unticked, every date is
            ' included. With ComboBoxDateType on "On", both ends use the from date. Style 112 turns PurDate into
            ' yyyymmdd text with no time part, so DtToYMD must give the same form for BETWEEN to
            ' compare whole days. Both ends are inclusive.
            If ChkFromDate.Checked Then
                ' For example, with index 1 ("On") both ends of the range are the from date, so
                ' the report covers that single day. With index 0 the range runs from the from
                ' date to the to date.
                pReportName += " and convert(varchar(10),prh.PurDate,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(Me.ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
            End If

            ' The whole condition goes to the procedure as a single string named @Strcon.
            pXmlParam.ParameterName = "@Strcon"
            pXmlParam.DbType = WovenServ.DbType.String
            pXmlParam.Value = pReportName
            pSqlParam(0) = pXmlParam

            ' Lets the form repaint while the service call runs on the UI thread.
            Application.DoEvents()

            ' Three datasets come from the same XML. The two counting loops below delete rows from
            ' pDataSet and pDataSet_SupplierCount. pDataSet_Report is the one bound to the report.
            pOutputXml = pservice.FillDatasetFromProcedure("USP_GSTR_Report", pSqlParam).OuterXml
            pDataSet = GetDataSet(pOutputXml, "")
            pDataSet_SupplierCount = GetDataSet(pOutputXml, "")
            pDataSet_Report = GetDataSet(pOutputXml, "")

            Application.DoEvents()

            ' A missing dataset, no tables or no rows each give the same message and end the
            ' method before any viewer opens.
            If pDataSet Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If pDataSet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If pDataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim NoofInvoices As Long = 0
            Dim TotFinalInvValue As Double = 0
            Dim NoofSupplier As Long = 0
            Dim TotFinalCessAmt As Double = 0
            Dim DtRows() As DataRow

            ' Any error while counting is caught here and shown, and the report is not opened
            ' with partial totals.
            Try
                ' Counts distinct suppliers by always taking the first row still left, selecting
                ' every row with the same Supplier_Name, counting once and removing those rows.
                ' For example, suppliers X, Y, X give a count of 1 after the first pass (one Y
                ' left) and 2 after the second, when the table is empty.
                If pDataSet.Tables(0).Rows.Count <> 0 Then
                    ' The upper bound is read once, before the loop starts. Each pass removes at
                    ' least one row, so the table empties before the counter runs out, and the
                    ' Exit For stops the loop as soon as it does.
                    For i As Integer = 0 To pDataSet_SupplierCount.Tables(0).Rows.Count - 1
                        ' The name sits inside a quoted filter-expression literal, so any single
                        ' quote in it is doubled; a name containing an apostrophe would otherwise
                        ' break the expression.
                        DtRows = pDataSet_SupplierCount.Tables(0).Select("Supplier_Name='" & Replace(pDataSet_SupplierCount.Tables(0).Rows(0).Item("Supplier_Name").ToString(), "'", "''") & "'")
                        If DtRows.Length <> 0 Then
                            NoofSupplier += 1
                            For ii As Integer = 0 To DtRows.Length - 1
                                pDataSet_SupplierCount.Tables(0).Rows.Remove(DtRows(ii))
                            Next
                        End If
                        If pDataSet_SupplierCount.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next

                    ' Counts receipts in the same way, grouping on PO_Receipt_Id and removing each
                    ' group once it is counted.
                    For i As Integer = 0 To pDataSet.Tables(0).Rows.Count - 1
                        DtRows = pDataSet.Tables(0).Select("PO_Receipt_Id='" & pDataSet.Tables(0).Rows(0).Item("PO_Receipt_Id").ToString() & "'")
                        If DtRows.Length <> 0 Then
                            NoofInvoices += 1
                            ' Net_Amount and CessAmount are taken from the first row of each
                            ' receipt only, so a receipt spread over several rows adds its value
                            ' once. For example, rows A (1180), A (1180), B (500) give 2 invoices
                            ' and a total of 1680. A DBNull in either column throws, and the
                            ' message is shown through the inner Catch.
                            TotFinalInvValue += DtRows(0)("Net_Amount")
                            TotFinalCessAmt += DtRows(0)("CessAmount")
                            For ii As Integer = 0 To DtRows.Length - 1
                                pDataSet.Tables(0).Rows.Remove(DtRows(ii))
                            Next
                        End If
                        If pDataSet.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try

            ' The viewer reads GSTR_Summary.rdlc from an RDLC folder under the application's
            ' startup folder, so that file has to ship with the program.
            Dim f As New frmRDLCReportViewer
            Dim strReportPath As String = Application.StartupPath & "\RDLC\GSTR_Summary.rdlc"
            f.ReportViewer1.LocalReport.ReportPath = strReportPath
            Dim ReportParam2 As New Microsoft.Reporting.WinForms.ReportParameter()
            ' Each parameter name must match a parameter defined in the RDLC; otherwise
            ' SetParameters throws, and the outer Catch shows the error.
            ReportParam2.Name = "NoofInv"
            ReportParam2.Values.Add(NoofInvoices)

            Dim ReportParam3 As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParam3.Name = "TotalAmt"
            ReportParam3.Values.Add(TotFinalInvValue)

            Dim ReportParam4 As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParam4.Name = "NoofCus"
            ReportParam4.Values.Add(NoofSupplier)

            Dim ReportParam5 As New Microsoft.Reporting.WinForms.ReportParameter()
            ReportParam5.Name = "CessAmt"
            ReportParam5.Values.Add(TotFinalCessAmt)

            Dim ReportParams As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            ReportParams.Add(ReportParam2)
            ReportParams.Add(ReportParam3)
            ReportParams.Add(ReportParam4)
            ReportParams.Add(ReportParam5)
            ' The data-source name must match the dataset name inside the RDLC. It binds the third
            ' dataset, whose rows the counting loops do not remove.
            f.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("GSTR_DS_USP_GSTR_Report", pDataSet_Report.Tables(0)))
            f.ReportViewer1.LocalReport.SetParameters(ReportParams)
            f.ShowInTaskbar = True
            ' Opens in print layout at 100% zoom.
            f.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            f.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            f.ReportViewer1.ZoomPercent = 100
            f.ReportViewer1.RefreshReport()
            ' Show is not modal, so the method returns at once and the viewer stays open on its
            ' own.
            f.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Runs the same query and counting as GSTR_Report, but writes the result to a new Excel
    ''' workbook through COM and then asks where to save it. Rows 1–4 hold a title and a summary,
    ''' row 5 the column headings, and the data starts at row 6. Every exit path restores the
    ''' cursor, and the paths after Excel has started quit it and release its COM objects.
    ''' </summary>
    Private Function Excel_GSTR1_Report()
        Application.DoEvents()
        ' Every early exit below sets the cursor back to Default before it returns.
        Me.Cursor = Cursors.WaitCursor
        ' Declared outside the Try and set to Nothing so that the outer Catch can tell whether
        ' Excel was started and must be quit.
        Dim EXL_Apps As Excel.Application = Nothing

        Dim pReportName As String = ""
        Dim pOutputXml As String
        Dim pXmlDoc As Xml.XmlDocument
        Dim pservice As WovenServ.WovenService
        Dim pSqlParam(0) As WovenServ.SqlParameter
        Dim pDataSet, pDataSet_SupplierCount, pDataSet_Report As DataSet
        Dim pXmlParam As WovenServ.SqlParameter
        Dim pDateparam As WovenServ.SqlParameter
        Dim pXmlParam1 As WovenServ.SqlParameter
        Dim ReportFileName As String

        Try

            pReportName = ""
            pXmlDoc = New Xml.XmlDocument
            pservice = New WovenServ.WovenService
            pDataSet = New DataSet
            pDataSet_SupplierCount = New DataSet
            pDataSet_Report = New DataSet

            pXmlParam = New WovenServ.SqlParameter
            pDateparam = New WovenServ.SqlParameter
            pXmlParam1 = New WovenServ.SqlParameter

            Dim PdtScanDetail As New DataSet

            ' This filter is built the same way as in GSTR_Report; changes to one should be made
            ' in the other, or the on-screen report and the Excel sheet will disagree.
            pReportName = " and prh.Company_Id =" & Val(txtCompany.Tag).ToString

            If Not (Val(txtCustomer.Tag) = 0) Then
                pReportName += " and prh.Supplier_Id=" & Val(txtCustomer.Tag).ToString
            End If

            If Not (Val(txtInvoiceNo.Tag) = 0) Then
                pReportName += " and  prh.PurId=" & Val(txtInvoiceNo.Tag).ToString
            End If

            If ChkFromDate.Checked Then
                pReportName += " and Convert(varchar(10),prh.PurDate,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(Me.ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
            End If

            pXmlParam.ParameterName = "@Strcon"
            pXmlParam.DbType = WovenServ.DbType.String
            pXmlParam.Value = pReportName
            pSqlParam(0) = pXmlParam

            Application.DoEvents()

            ' USP_GSTR_Report returns the same rows here as for the on-screen report, and they are
            ' again loaded into three datasets from the one XML.
            pOutputXml = pservice.FillDatasetFromProcedure("USP_GSTR_Report", pSqlParam).OuterXml
            pDataSet = GetDataSet(pOutputXml, "")
            pDataSet_SupplierCount = GetDataSet(pOutputXml, "")
            pDataSet_Report = GetDataSet(pOutputXml, "")

            Application.DoEvents()

            If pDataSet Is Nothing Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            End If
            If pDataSet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            End If
            If pDataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            End If

            Dim NoofInvoices As Long = 0
            Dim TotFinalInvValue As Double = 0
            Dim TotFinalCessAmt As Double = 0
            Dim NoofSupplier As Long = 0
            Dim DtRows() As DataRow

            Try
                If pDataSet.Tables(0).Rows.Count <> 0 Then
                    ' The supplier and receipt counting works exactly as in GSTR_Report: take the
                    ' first remaining row, select its group, count it and remove the group.
                    For i As Integer = 0 To pDataSet_SupplierCount.Tables(0).Rows.Count - 1
                        DtRows = pDataSet_SupplierCount.Tables(0).Select("Supplier_Name='" & Replace(pDataSet_SupplierCount.Tables(0).Rows(0).Item("Supplier_Name").ToString(), "'", "''") & "'")
                        If DtRows.Length <> 0 Then
                            NoofSupplier += 1
                            For ii As Integer = 0 To DtRows.Length - 1
                                pDataSet_SupplierCount.Tables(0).Rows.Remove(DtRows(ii))
                            Next
                        End If
                        If pDataSet_SupplierCount.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next

                    For i As Integer = 0 To pDataSet.Tables(0).Rows.Count - 1
                        DtRows = pDataSet.Tables(0).Select("PO_Receipt_Id='" & pDataSet.Tables(0).Rows(0).Item("PO_Receipt_Id").ToString() & "'")
                        If DtRows.Length <> 0 Then
                            NoofInvoices += 1
                            TotFinalInvValue += DtRows(0)("Net_Amount")
                            TotFinalCessAmt += DtRows(0)("CessAmount")
                            For ii As Integer = 0 To DtRows.Length - 1
                                pDataSet.Tables(0).Rows.Remove(DtRows(ii))
                            Next
                        End If
                        If pDataSet.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Me.Cursor = Cursors.Default
                Exit Function
            End Try
            Application.DoEvents()

            ''*****Excel Format Starts*****
            EXL_Apps = New Excel.Application
            Dim EXL_WkSht As Excel.Worksheet

            ' Adds a workbook and then a new worksheet in it. The sheet's SaveAs further down
            ' saves the whole workbook.
            EXL_WkSht = EXL_Apps.Workbooks.Add().Worksheets.Add
            ''****Create columns with Heading
            With EXL_WkSht
                ' Nine columns, A to I, match the nine detail fields written from row 6 on.
                .Columns(1).ColumnWidth = 20
                .Columns(2).ColumnWidth = 34
                .Columns(3).ColumnWidth = 13
                .Columns(4).ColumnWidth = 10
                .Columns(5).ColumnWidth = 17
                .Columns(6).ColumnWidth = 18
                .Columns(7).ColumnWidth = 6
                .Columns(8).ColumnWidth = 18
                .Columns(9).ColumnWidth = 11

                .UsedRange.Font.Name = "Arial"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)

                ' Row 1 is the title, merged across A1:I1. Row 2 is an empty merged band.
                .Cells(1, 1).Value = Trim("Summary for GSTR ")

                .Range("A1:I1").Merge()
                .Cells(1, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:I1").BorderAround(, 2, 48, RGB(156, 156, 156))
                .Range("A1:I1").Font.Size = 11
                .Range("A1:I1").Font.Bold = True
                .Range("A1:I1").Font.Name = "Times New Roman"

                .Range("A2:I2").Merge()
                .Range("A2:I2").BorderAround(, 2, 48, RGB(156, 156, 156))

                .Range("A3:I3").Font.Size = 9
                .Range("A3:I3").Font.Bold = True
                .Range("A3:I3").Font.Name = "Times New Roman"
                ' Row 3 holds the summary headings. Columns B, D, F and G are left as blank
                ' spacers so that each figure lines up with its detail column below.
                .Cells(3, 1).Value = "No. of Suppliers"
                .Cells(3, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 2).Value = " "
                .Cells(3, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 3).Value = "No.of Invoices"
                .Cells(3, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 4).Value = " "
                .Cells(3, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 5).Value = "Total Invoice Value"
                .Cells(3, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 6).Value = " "
                .Cells(3, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 7).Value = " "
                .Cells(3, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 8).Value = "Total Taxable Value"
                .Cells(3, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 9).Value = "Total Cess"
                .Cells(3, 9).BorderAround(, 2, 48, RGB(156, 156, 156))

                .Range("A4:I4").Font.Size = 9
                .Range("A4:I4").Font.Bold = False
                .Range("A4:I4").Font.Name = "Times New Roman"
                ' Row 4 holds the counted figures. H4 is left empty here and gets a SUM formula
                ' over the detail rows once they are written.
                .Cells(4, 1).Value = NoofSupplier
                .Cells(4, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(4, 3).Value = NoofInvoices
                .Cells(4, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(4, 5).Value = TotFinalInvValue
                .Cells(4, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(4, 5).NumberFormat = "#,##0.00"
                .Cells(4, 9).Value = TotFinalCessAmt
                .Cells(4, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(4, 9).NumberFormat = "#,##0.00"

                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True
                .Range("A5:I5").Font.Name = "Times New Roman"
                ' Row 5 holds the detail headings, in the same order as the fields written for
                ' each data row.
                .Cells(5, 1).Value = "GSTIN/UIN of Supplier"
                .Cells(5, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 2).Value = "Supplier Name"
                .Cells(5, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 3).Value = "Invoice Number"
                .Cells(5, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 4).Value = "Invoice Date"
                .Cells(5, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 5).Value = "Invoice Value"
                .Cells(5, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 6).Value = "Place of Supply"
                .Cells(5, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 7).Value = "Rate"
                .Cells(5, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 8).Value = "Taxable Value"
                .Cells(5, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 9).Value = "Cess Amount"
                .Cells(5, 9).BorderAround(, 2, 48, RGB(156, 156, 156))

                .Range("A5:I5").WrapText = True
                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True
                .Range("A5:I5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:I5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:I5").BorderAround(, 2, 48, RGB(156, 156, 156))
            End With

            Dim IngINV As Integer

            ' IngINV is the sheet row. It starts at the heading row 5 and is raised before each
            ' write, so the first data row is 6.
            IngINV = 5

            Dim ConsPORecNo As String = ""

            ' Writes every returned row, not one per receipt, so a receipt with several rates
            ' takes several sheet rows.
            For Each pDataRow As DataRow In pDataSet_Report.Tables(0).Rows
                IngINV += 1

                Application.DoEvents()

                With EXL_WkSht

                    .Range("A" & IngINV.ToString() & ":I" & IngINV.ToString).Font.Size = 9
                    .Range("A" & IngINV.ToString() & ":I" & IngINV.ToString).Font.Bold = False
                    .Range("A" & IngINV.ToString() & ":I" & IngINV.ToString).Font.Name = "Times New Roman"

                    .Cells(IngINV, 1).Value = pDataRow("GSTNo")
                    .Cells(IngINV, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 2).Value = pDataRow("Supplier_Name")
                    .Cells(IngINV, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 3).Value = pDataRow("PO_Receipt_No")
                    .Cells(IngINV, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 4).Value = pDataRow("PO_Receipt_Date")
                    .Cells(IngINV, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' The date cell gets a day-month-year display format; the value itself is the
                    ' row's PO_Receipt_Date.
                    .Cells(IngINV, 4).NumberFormat = "dd-MMM-yy"
                    .Cells(IngINV, 5).Value = pDataRow("Net_Amount")
                    .Cells(IngINV, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 5).NumberFormat = "#,##0.00"
                    .Cells(IngINV, 6).Value = pDataRow("PlaceofSupply")
                    .Cells(IngINV, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 7).Value = pDataRow("Rate")
                    .Cells(IngINV, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 7).NumberFormat = "#,##0.00"
                    .Cells(IngINV, 8).Value = pDataRow("TaxableValue")
                    .Cells(IngINV, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 8).NumberFormat = "#,##0.00"
                    If ConsPORecNo <> pDataRow("PO_Receipt_No").ToString Then
                        .Cells(IngINV, 9).Value = pDataRow("CessAmount")
                        .Cells(IngINV, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                        .Cells(IngINV, 9).NumberFormat = "#,##0.00"
                        ConsPORecNo = pDataRow("PO_Receipt_No").ToString
                    Else
                        .Cells(IngINV, 9).Value = ""
                        .Cells(IngINV, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                    End If


                End With

                Application.DoEvents()

            Next

            'total taxable value
            With EXL_WkSht
                ' Totals the taxable values written, for example =SUM(H6:H8) when three data rows
                ' filled rows 6 to 8.
                .Cells(4, 8).Formula = "=SUM(H6:H" & IngINV.ToString() & ")"
                .Cells(4, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
            End With

            ' The cursor is restored before the save dialog so the user is not shown a wait cursor
            ' while choosing a file.
            Me.Cursor = Cursors.Default
            Dim strActualFile As String = ""
            Dim saveOpenFile As New SaveFileDialog
            saveOpenFile.ShowDialog()
            Dim blnFileOpen As Boolean = True
            If saveOpenFile.FileName <> "" Then
                ' ".xlsx" is appended to the name the dialog returned unless it already ends with
                ' it. An empty name means the dialog was cancelled: nothing is saved, Excel is quit
                ' and the COM references are released.
                strActualFile = saveOpenFile.FileName
                If Not strActualFile.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) Then strActualFile &= ".xlsx"

                Try
                    ' After the save, Excel is quit and both COM wrappers are released, so no
                    ' Excel process is left from this export.
                    EXL_WkSht.SaveAs(strActualFile)
                    EXL_Apps.Quit()
                    releaseObject(EXL_Apps)
                    releaseObject(EXL_WkSht)
                    MessageBox.Show("Report Exported Successfully", Me.Text, MessageBoxButtons.OK)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' DisplayAlerts is turned off before Quit so that Excel does not stop on a
                    ' prompt to save the workbook that failed to save.
                    EXL_Apps.DisplayAlerts = False
                    EXL_Apps.Quit()
                    releaseObject(EXL_Apps)
                    releaseObject(EXL_WkSht)
                End Try
            Else
                EXL_Apps.DisplayAlerts = False
                EXL_Apps.Quit()
                releaseObject(EXL_Apps)
                releaseObject(EXL_WkSht)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
            ' Excel is Nothing when the failure came before it was started, for example in the
            ' query or counting. Then there is nothing to quit.
            If EXL_Apps IsNot Nothing Then
                EXL_Apps.DisplayAlerts = False
                EXL_Apps.Quit()
                releaseObject(EXL_Apps)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds companyAddress from gblCompDet every time the form is activated, which also
    ''' replaces the value ExcelSalesRegisterPrint set earlier.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)

    End Sub

    Private Sub FormDCReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Requires a company name, then sends the request to the Excel export or to the on-screen
    ''' report depending on chkExcel.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click


        ' Only the text is checked. A company typed but not picked leaves its Tag blank, and the
        ' report then filters on Company_Id = 0.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If

        If chkExcel.Checked Then
            Excel_GSTR1_Report()
        Else
            Call GSTR_Report()
        End If
    End Sub

    ''' <summary>
    ''' Writes a sales register to Excel. It first reads the company header for txtCompany.Tag, then
    ''' the bills from USP_Sales_Register_RdlcReport, filtered by Condition("SalesRegister") and
    ''' with TAX1/TAX2 as the two rates. Each bill becomes one row, zero amounts are left blank, and
    ''' a totals row follows. The workbook is saved under a name built from the save dialog and then
    ''' opened.
    ''' </summary>
    Private Function ExcelSalesRegisterPrint()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Dim pOutputXml As String
        Dim pXmlDoc As Xml.XmlDocument
        Dim pservice As WovenServ.WovenService
        Dim DataSetPrint As DataSet
        Dim pSqlParam(0) As WovenServ.SqlParameter
        Dim DbParameter As WovenServ.SqlParameter
        Dim DbParameter2 As WovenServ.SqlParameter
        Dim DbParameter6 As WovenServ.SqlParameter
        Dim DbParameter7 As WovenServ.SqlParameter
        Dim DbParameter8 As WovenServ.SqlParameter
        Dim DbParameter9 As WovenServ.SqlParameter
        Dim DbParameter10 As WovenServ.SqlParameter  'Company_Id

        Try

            pXmlDoc = New Xml.XmlDocument
            pservice = New WovenServ.WovenService
            Application.DoEvents()

            DataSetPrint = New DataSet
            Application.DoEvents()
            DbParameter = New WovenServ.SqlParameter
            DbParameter2 = New WovenServ.SqlParameter
            DbParameter6 = New WovenServ.SqlParameter
            DbParameter7 = New WovenServ.SqlParameter
            DbParameter8 = New WovenServ.SqlParameter
            DbParameter9 = New WovenServ.SqlParameter
            DbParameter10 = New WovenServ.SqlParameter
            Dim DBdataset1 As New DataSet

            ' The first call has a single parameter, the company id as Int64, and fetches the name
            ' and address used in the sheet header.
            DbParameter2.ParameterName = "@Company_Id"
            DbParameter2.DbType = WovenServ.DbType.Int64
            DbParameter2.Value = Val(txtCompany.Tag)
            pSqlParam(0) = DbParameter2
            Application.DoEvents()
            pOutputXml = pservice.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", pSqlParam).OuterXml

            Application.DoEvents()

            DataSetPrint = GetDataSet(pOutputXml, "")

            ' Without a header row the export stops before the bill query is run.
            If DataSetPrint Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DataSetPrint.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DataSetPrint.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Application.DoEvents()

            ' The address is built from the header row and replaces the one the Activated handler
            ' built; it goes to row 2 of the sheet.
            companyAddress = Trim(DataSetPrint.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DataSetPrint.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DataSetPrint.Tables(0).Rows(0).Item("City")) & " - " & Trim(DataSetPrint.Tables(0).Rows(0).Item("Zip_Code"))

            DbParameter.ParameterName = "@Strcond"
            DbParameter.DbType = WovenServ.DbType.String
            ' With the "SalesRegister" choice, Condition returns only the bill-date range, or an
            ' empty string when ChkFromDate is unticked.
            DbParameter.Value = Condition("SalesRegister")
            DbParameter8.ParameterName = "@VatPer1"
            DbParameter8.DbType = WovenServ.DbType.Double
            ' The rates go to the procedure as given. When Get_Tax_Master has found no rates, both
            ' are 0.
            DbParameter8.Value = TAX1
            DbParameter9.ParameterName = "@VatPer2"
            DbParameter9.DbType = WovenServ.DbType.Double
            DbParameter9.Value = TAX2
            DbParameter10.ParameterName = "@Company_Id"
            DbParameter10.DbType = WovenServ.DbType.String
            DbParameter10.Value = Val(txtCompany.Tag)

            Application.DoEvents()
            ' ReDim without Preserve discards the one-slot array used above and makes four empty
            ' slots, 0 to 3, which the next lines fill.
            ReDim pSqlParam(3)
            pSqlParam(0) = DbParameter
            pSqlParam(1) = DbParameter8
            pSqlParam(2) = DbParameter9
            pSqlParam(3) = DbParameter10
            Application.DoEvents()
            pOutputXml = pservice.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", pSqlParam).OuterXml
            Application.DoEvents()
            DBdataset1 = GetDataSet(pOutputXml, "")

            Application.DoEvents()

            ' As with the header, a missing or empty bill result shows the message and ends before
            ' Excel is started.
            If DBdataset1 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DBdataset1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If DBdataset1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim CompName As String = ""
            ' The company name from the header row becomes the title in row 1.
            CompName = Trim(DataSetPrint.Tables(0).Rows(0).Item("Company_Name"))
            Dim Date1 As String = ""
            Dim CustomerName As String = ""
            If Val(txtCustomer.Tag) = 0 Then
            Else
                CustomerName = " For the Customer : " & Trim(txtCustomer.Text)
            End If

            Application.DoEvents()

            ''*****Excel Format Starts*****
            Dim EXL_Apps As New Excel.Application
            Dim EXL_WkSht As Excel.Worksheet
            Application.DoEvents()

            EXL_WkSht = EXL_Apps.Workbooks.Add().Worksheets.Add
            ''****Create columns with Heading
            With EXL_WkSht
                ' Fourteen columns, A to N, one for each bill field written per row.
                .Columns(1).ColumnWidth = 39.3
                .Columns(2).ColumnWidth = 6
                .Columns(3).ColumnWidth = 10.84
                .Columns(4).ColumnWidth = 8.23
                .Columns(5).ColumnWidth = 10.29
                .Columns(6).ColumnWidth = 8
                .Columns(7).ColumnWidth = 10.29
                .Columns(8).ColumnWidth = 8
                .Columns(9).ColumnWidth = 7.29
                .Columns(10).ColumnWidth = 7.71
                .Columns(11).ColumnWidth = 11.41
                .Columns(12).ColumnWidth = 12.59
                .Columns(13).ColumnWidth = 13.14
                .Columns(14).ColumnWidth = 8.43

                .UsedRange.Font.Name = "Arial"
                .UsedRange.Interior.Color = System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White)

                ' Rows 1 to 4 are merged bands across A to N: company name, address, a third text
                ' line and an empty spacer. The column headings are in row 5.
                .Cells(1, 1).Value = Trim(CompName)
                .Range("A1:N1").Merge()
                .Range("A1:N1").BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(1, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:N1").Font.Size = 11
                .Range("A1:N1").Font.Bold = True
                .Cells(2, 1).Value = Trim(companyAddress)
                .Range("A2:N2").Merge()
                .Cells(2, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A2:N2").Font.Size = 9
                .Range("A2:N2").BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(3, 1).Value = Trim(Date1)
                .Range("A3:N3").Merge()
                .Cells(3, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A3:N3").BorderAround(, 2, 48, RGB(156, 156, 156))
                .Range("A3:N3").Font.Size = 9
                .Range("A3:N3").Font.Bold = True
                .Range("A3:N3").Font.Name = "Arial"
                .Range("A4:N4").Merge()
                .Range("A4:N4").BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 1).Value = "Customer Name"
                .Cells(5, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 2).Value = "Bill No"
                .Cells(5, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 3).Value = "Bill Date"
                .Cells(5, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 4).Value = "Discount"
                .Cells(5, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                ' The headings include the rates as text, so columns E to H are labelled from TAX1
                ' and TAX2, or show 0 when no rates were loaded.
                .Cells(5, 5).Value = "VAT " & TAX1.ToString & "% Amount"
                .Cells(5, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 6).Value = "VAT " & TAX1.ToString & "%"
                .Cells(5, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 7).Value = "VAT " & TAX2.ToString & "% Amount"
                .Cells(5, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 8).Value = "VAT " & TAX2.ToString & "%"
                .Cells(5, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 9).Value = "Total Vat"
                .Cells(5, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 10).Value = "Total CST"
                .Cells(5, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 11).Value = "Non Taxable Amount"
                .Cells(5, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 12).Value = "Sales Amount (With Tax)"
                .Cells(5, 12).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 13).Value = "Sales Amount (With out Tax)"
                .Cells(5, 13).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(5, 14).Value = "Cancelled"
                .Cells(5, 14).BorderAround(, 2, 48, RGB(156, 156, 156))

                .Range("A5:N5").WrapText = True
                .Range("A5:N5").Font.Size = 10
                .Range("A5:N5").Font.Bold = True
                .Range("A5:N5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:N5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:N5").BorderAround(, 2, 48, RGB(156, 156, 156))
            End With

            Dim IngINV As Integer

            IngINV = 5

            Application.DoEvents()
            ' One sheet row per bill. Most amount cells are blank rather than 0 when the value is
            ' zero, so the sheet shows only amounts that are present.
            For Each pDataRow As DataRow In DBdataset1.Tables(0).Rows
                IngINV += 1
                Application.DoEvents()
                With EXL_WkSht
                    .Cells(IngINV, 1).Value = pDataRow("Customer_Name")
                    .Cells(IngINV, 1).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 2).Value = pDataRow("Sales_Bill_No")
                    .Cells(IngINV, 2).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 3).NumberFormat = "MM/dd/yyyy"
                    .Cells(IngINV, 3).Value = pDataRow("Sales_Bill_Date").ToString
                    .Cells(IngINV, 3).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' IIf evaluates both branches before choosing, so the row's column is read
                    ' even when the cell ends up blank.
                    .Cells(IngINV, 4).Value = IIf(Val(pDataRow("Discount_Amount")) = 0, "", Val(pDataRow("Discount_Amount")))
                    .Cells(IngINV, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 5).Value = IIf(Val(pDataRow("VATAmount1")) = 0, "", Val(pDataRow("VATAmount1")))
                    .Cells(IngINV, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Column F holds TAX1 percent of VATAmount1, but only when the row's VATPer1
                    ' equals TAX1. For example, VATAmount1 = 200 and TAX1 = 5 give 10. A different
                    ' rate, or a product of zero, leaves the cell blank.
                    .Cells(IngINV, 6).Value = IIf(pDataRow("VATPer1") = TAX1, IIf(Val(pDataRow("VATAmount1") * Val(TAX1)) / 100 = 0, "", (pDataRow("VATAmount1") * TAX1 / 100)), "")
                    .Cells(IngINV, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 7).Value = IIf(Val(pDataRow("VATAmount2")) = 0, "", Val(pDataRow("VATAmount2")))
                    .Cells(IngINV, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Column H does the same for VATAmount2 and TAX2, and is filled only when the
                    ' row's VATPer2 equals TAX2.
                    .Cells(IngINV, 8).Value = IIf(pDataRow("VATPer2") = TAX2, IIf(Val(pDataRow("VATAmount2") * Val(TAX2)) / 100 = 0, "", (Val(pDataRow("VATAmount2")) * Val(TAX2)) / 100), "")
                    .Cells(IngINV, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 9).Value = IIf(Val(pDataRow("Total_VatAmount")) = 0, "", Val(pDataRow("Total_VatAmount")))
                    .Cells(IngINV, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 10).Value = IIf(Val(pDataRow("CST_Amount")) = 0, "", Val(pDataRow("CST_Amount")))
                    .Cells(IngINV, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 11).Value = IIf(Val(pDataRow("NonTaxAmount")) = 0, "", Val(pDataRow("NonTaxAmount")))
                    .Cells(IngINV, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 12).Value = IIf(Val(pDataRow("SalesAmt")) = 0, "", Val(pDataRow("SalesAmt")))
                    .Cells(IngINV, 12).BorderAround(, 2, 48, RGB(156, 156, 156))
                    ' Column M is the sales amount less the tax. For example, SalesAmt 1050,
                    ' Total_VatAmount 50 and CST_Amount 0 give 1000; a result of zero is left
                    ' blank.
                    .Cells(IngINV, 13).Value = IIf(Val(pDataRow("SalesAmt")) - Val(pDataRow("Total_VatAmount")) - Val(pDataRow("CST_Amount")) = 0, "", Val(pDataRow("SalesAmt")) - Val(pDataRow("Total_VatAmount")) - Val(pDataRow("CST_Amount")))
                    .Cells(IngINV, 13).BorderAround(, 2, 48, RGB(156, 156, 156))
                    .Cells(IngINV, 14).Value = IIf(Val(pDataRow("Cancel_Amount")) = 0, "", Val(pDataRow("Cancel_Amount")))
                    .Cells(IngINV, 14).BorderAround(, 2, 48, RGB(156, 156, 156))

                End With
                Application.DoEvents()
            Next
            'total amount line
            With EXL_WkSht
                ' Totals go in the row below the last bill. For example, two bills fill rows 6 and
                ' 7, so row 8 gets =SUM(D5:D7). The range starts at the heading row 5, whose text
                ' SUM ignores.
                .Cells(IngINV + 1, 4).Formula = "=SUM(D5:D" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 4).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 5).Formula = "=SUM(E5:E" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 5).BorderAround(, 2, 48, RGB(156, 156, 156))
                ' Columns F and H are computed percentages with possibly many decimals, so their
                ' totals are rounded to two places. The other totals are plain sums.
                .Cells(IngINV + 1, 6).Formula = "=round(SUM(F5:F" & IngINV.ToString & "),2)"
                .Cells(IngINV + 1, 6).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 7).Formula = "=SUM(G5:G" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 7).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 8).Formula = "=round(SUM(H5:H" & IngINV.ToString & "),2)"
                .Cells(IngINV + 1, 8).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 9).Formula = "=SUM(I5:I" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 9).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 10).Formula = "=SUM(J5:J" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 10).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 11).Formula = "=SUM(K5:K" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 11).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 12).Formula = "=SUM(L5:L" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 12).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 13).Formula = "=SUM(M5:M" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 13).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Cells(IngINV + 1, 14).Formula = "=SUM(N5:N" & IngINV.ToString & ")"
                .Cells(IngINV + 1, 14).BorderAround(, 2, 48, RGB(156, 156, 156))
                .Range("A" & (IngINV + 1).ToString & ":N" & (IngINV + 1).ToString & "").Font.Size = 10
                .Range("A" & (IngINV + 1).ToString & ":N" & (IngINV + 1).ToString & "").Font.Bold = True
            End With

            Me.Cursor = Cursors.Default
            Dim strActualFile As String = ""
            Dim saveOpenFile As New SaveFileDialog
            saveOpenFile.ShowDialog()
            Dim blnFileOpen As Boolean = True
            ' The saved name is the dialog's name with "Excel.XLS" appended. For example, "Sales"
            ' becomes "SalesExcel.XLS".
            If saveOpenFile.FileName <> "" Then
                strActualFile = saveOpenFile.FileName & Trim("Excel") & ".XLS"
                Try
                    EXL_WkSht.SaveAs(strActualFile)
                    EXL_Apps.Quit()
                    releaseObject(EXL_Apps)
                    releaseObject(EXL_WkSht)
                    ' Opens the saved file with the program Windows associates with its extension.
                    Process.Start(strActualFile)
                Catch
                End Try
            Else
                releaseObject(EXL_Apps)
                releaseObject(EXL_WkSht)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Releases a COM wrapper through Marshal.ReleaseComObject. Any error in the release is
    ''' swallowed, and GC.Collect runs in Finally whether or not the release worked.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Cancel runs the same reset as Load, including restoring the company from the global details.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' Clicking the label acts as pressing F2 in the customer box, which opens the supplier helper.
    ''' </summary>
    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        Dim keycode As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxCustomer_KeyDown(sender, keycode)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the helper; other keys just type into the box.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            Call Customer_Help()
        End If
    End Sub
    ''' <summary>
    ''' An empty box also clears the Tag, so the supplier filter drops. Other edits leave the id
    ''' from the last pick in place.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyUp
        If Len(txtCustomer.Text) = 0 Then
            txtCustomer.Text = ""
            txtCustomer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets the pickers for the chosen range type. The reports read the type again, through
    ''' SelectedIndex = 1, to decide whether the to date is used.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged

        If ComboBoxDateType.SelectedIndex = 0 Then 'Custom

            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True

        ElseIf Me.ComboBoxDateType.SelectedIndex = 1 Then 'on

            ' "On" copies the to date into the from date and locks the to picker. The reports then
            ' use the from date for both ends.
            DateTimePickerFromDate.Value = DateTimePickerToDate.Value
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False

        ElseIf Me.ComboBoxDateType.SelectedIndex = 2 Then 'Month To Date
            ' Month to date locks the from picker on the first day of the current month and leaves
            ' the to date free.
            DateTimePickerFromDate.Enabled = False
            ' The from date is set to the first day of the current month, whatever the culture.
            DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            DateTimePickerToDate.Enabled = True

        ElseIf Me.ComboBoxDateType.SelectedIndex = 3 Then 'Year to Date
            DateTimePickerFromDate.Enabled = False
            ' Year to date sets the from date to 1 January through its Text. "01/01/" reads the
            ' same whether the day or the month comes first.
            DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True


        End If

    End Sub

    ''' <summary>
    ''' Clicking the company label acts as pressing F2 in the company box.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        Dim keycode As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxCompany_KeyDown(sender, keycode)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the company helper.
    ''' </summary>
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            Call Company_Help()
        End If
    End Sub

    ''' <summary>
    ''' Trim means a box holding only spaces is also treated as empty, and its Tag is cleared.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    ''' <summary>
    ''' F2 or Enter opens the purchase-bill helper.
    ''' </summary>
    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then
            Call POReceiptHelp()
        End If
    End Sub

    ''' <summary>
    ''' An empty box clears the bill id, so the reports stop filtering on PurId.
    ''' </summary>
    Private Sub txtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyUp
        If Len(txtInvoiceNo.Text) = 0 Then
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Clicking the bill label acts as pressing F2 in the bill box.
    ''' </summary>
    Private Sub LblInvNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInvNo.Click
        Dim keycode As System.Windows.Forms.KeyEventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtInvoiceNo_KeyDown(sender, keycode)
    End Sub
    ''' <summary>
    ''' Opens the purchase-bill helper for the current company, narrowed to the picked supplier when
    ''' there is one, with the newest PurId first. A confirmed pick fills both the bill and the
    ''' supplier fields, so the supplier filter always matches the chosen bill.
    ''' </summary>
    Private Sub POReceiptHelp()
        Dim Cond As String = ""
        Dim obj As New clsGblSearch
        Dim pELMEVEX_PurchaseBillType As clsGblSearch.ELMEVEX_PurchaseBillType
        pELMEVEX_PurchaseBillType = New clsGblSearch.ELMEVEX_PurchaseBillType
        Try

            Cond = Cond & " And H.Company_Id =" & Val(txtCompany.Tag)

            ' The supplier limit applies only when a positive supplier id is set, so a blank or 0
            ' Tag lists the bills of every supplier.
            If Val(txtCustomer.Tag) > 0 Then
                Cond = Cond & " And H.Supplier_Id = " & Val(txtCustomer.Tag)
            End If

            ' Every filter has to be added before this ORDER BY text, because it ends the
            ' condition.
            Cond = Cond & " Order by H.PurId Desc"
            pELMEVEX_PurchaseBillType = obj.ELMEVEX_PurchaseBillNewHelp(Trim(txtInvoiceNo.Text), Cond)
            If pELMEVEX_PurchaseBillType.Ret = True Then
                txtInvoiceNo.Text = Trim(pELMEVEX_PurchaseBillType.PurNo)
                txtInvoiceNo.Tag = Val(pELMEVEX_PurchaseBillType.PurId)

                ' Picking a bill also replaces the supplier name and id with the bill's own
                ' supplier.
                txtCustomer.Text = Trim(pELMEVEX_PurchaseBillType.Supplier_Name)
                txtCustomer.Tag = Val(pELMEVEX_PurchaseBillType.Supplier_Id)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub


End Class
End Namespace
