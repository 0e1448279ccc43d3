' Collects report filters (company, buyer, invoice, HSN code and a date range) and turns them into
' SQL condition fragments that are sent as a single string parameter to stored procedures through
' WovenService. The Show Report button builds a sales-bill filter, runs Usp_GSTRBuyer_Report and
' shows the first result table in an RDLC viewer. Two more routines write data into Excel through
' COM automation: a purchase-receipt GSTR summary and a sales register, each saved under a name
' the user chooses. Each lookup box keeps the shown text in Text and the chosen id in Tag, and
' every filter tests Val(Tag) <> 0, so an empty Tag drops that filter. The form-level fields
' StrCond, companyAddress, TAX1 and TAX2 are shared between the routines. Get_Tax_Master has to
' run before the sales register export for its VAT columns and rate parameters to carry real
' percentages.
Imports System.IO
Imports System.Xml
Imports System
Imports System.Diagnostics

Namespace ELMEVEX
Public Class FormGSTRBuyerReport
    Public DbParameter As SqlClient.SqlParameter
    ''' <summary>
    ''' Holds the last fragment built by Condition and is emptied by ClearText. Get_Tax_Master
    ''' declares a local of the same name, which hides this field inside that method.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Set from gblCompDet on every activation, then overwritten by ExcelSalesRegisterPrint from
    ''' the company header procedure. It is printed in row 2 of the sales register sheet.
    ''' </summary>
    Dim companyAddress As String

    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    ''' <summary>
    ''' Resets every filter and then shows the session's company from gblCompDet. It runs at form
    ''' load and again from the Cancel button.
    ''' </summary>
    Private Sub Init()

        ClearText()
        Enable_Disable_Controls(False)
        txtBuyerName.Focus()

        txtCompany.Text = Trim(gblCompDet.Company)
        ' Tag holds the numeric company id. ExcelSalesRegisterPrint reads it back with Val and
        ' sends it as @Company_Id.
        txtCompany.Tag = Val(gblCompDet.CompanyId)


    End Sub

    ''' <summary>
    ''' Puts both pickers on gDate, selects range mode and turns the date filter on. Clearing the
    ''' buyer and invoice Tags removes those filters, because every builder tests Val(Tag) &lt;&gt;
    ''' 0.
    ''' </summary>
    Private Sub ClearText()

        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        txtBuyerName.Text = ""
        txtBuyerName.Tag = ""
        ' Setting SelectedIndex to 0 raises SelectedIndexChanged when the index was different, and
        ' that handler enables both pickers again.
        ComboBoxDateType.SelectedIndex = 0
        ChkFromDate.Checked = True
        txtInvoiceNo.Text = ""
        txtInvoiceNo.Tag = ""
        ' The HSN filter reads Text, not Tag, so emptying Text is what removes it.
        TextBoxHsnCode.Text = ""
        TextBoxHsnCode.Tag = ""


    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub

    ''' <summary>
    ''' Opens the customer search with the typed text as its starting value. On a pick, the name
    ''' goes into Text and the id into Tag; on cancel both keep their previous values. Errors are
    ''' shown as a warning and the fields are left as they were.
    ''' </summary>
    Private Sub Customer_Help()

        Dim StrSearch As String = ""
        Dim Search As New clsGblSearch
        Dim SrchBrk As New clsGblSearch.ELMEVEX_CustomerType

        Try

            ' Each clause starts with " and " so the search class can append it after its own
            ' condition. Only active ledgers in the Sundry Debtors group are offered.
            StrSearch = StrSearch + " and tc.Active = 'Y'"
            StrSearch = StrSearch + " and GroupName = 'Sundry Debtors'"
            ' Common=1 lets shared customers appear under every company, alongside the ones owned
            ' by gblCompId.
            StrSearch = StrSearch + " and (Company_Id =" & Val(gblCompId) & " or Common=1) "

            SrchBrk = Search.ELMEVEX_CustomerHelp(Trim(txtBuyerName.Text), StrSearch, "")

            If SrchBrk.Ret = True Then
                txtBuyerName.Text = Trim(SrchBrk.Customer_Name)
                txtBuyerName.Tag = Val(SrchBrk.Customer_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub
    Private Sub Company_Help()

        Dim StrSearch As String = ""
        Dim Search As New clsGblSearch
        Dim SrchBrk As New clsGblSearch.ELMEVEX_CompanyType

        Try


            StrSearch = StrSearch + " and Active = 'Y'"
            SrchBrk = Search.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), StrSearch)

            If SrchBrk.Ret = True Then
                txtCompany.Text = Trim(SrchBrk.Company_Name)
                txtCompany.Tag = Val(SrchBrk.Company_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Loads the active tax percentages for gblFiscalYear in ascending order and keeps the first
    ''' two. For example, rows 5 and 12 give TAX1 = 5.00 and TAX2 = 12.00, and a single row of 5
    ''' gives TAX1 = 5.00 and TAX2 = 0. With three or more rows the Select Case has no matching
    ''' case, so both keep the zeros set at the start. No dataset, no table or no rows also leave
    ''' both at zero.
    ''' </summary>
    Private Sub Get_Tax_Master()

        Dim x As String
        Dim xmlstr As String
        Dim srvVchType As New WovenServ.WovenService
        Dim ds_Tax As New DataSet
        Dim temp As String
        Dim TAXLvl As String = "0.00"
        Dim StrCond As String
        ' Resetting first means every early exit leaves zero instead of the rates from an earlier
        ' call.
        TAX1 = 0
        TAX2 = 0
        Try

            ' Doubling apostrophes keeps the fiscal year inside its SQL string literal.
            StrCond = " select Tax_Percentage from ELMEVEX_TAX_MST Where Active='Y' and Fiscal_Year = '" & Replace(Trim(gblFiscalYear), "'", "''") & "' order by Tax_Percentage "

            ' The service returns an XML node. Its OuterXml text is parsed back into a DataSet by
            ' GetDataSet.
            xmlstr = srvVchType.ExecuteQuery(Trim(StrCond)).OuterXml
            ds_Tax = GetDataSet(xmlstr, "")

            If ds_Tax Is Nothing Then
                Exit Sub
            ElseIf ds_Tax.Tables.Count = 0 Then
                Exit Sub
            ElseIf ds_Tax.Tables(0).Rows.Count = 0 Then
                Exit Sub

            ElseIf Not ds_Tax Is Nothing Then
                If ds_Tax.Tables.Count > 0 Then
                    If ds_Tax.Tables(0).Rows.Count > 0 Then
                        ' Only counts of 1 and 2 are handled. Any other count falls through with
                        ' both rates still 0.
                        Select Case Val(ds_Tax.Tables(0).Rows.Count())
                            Case 1
                                ' Format rounds the value to two decimals as text, and the
                                ' assignment converts that text back into Decimal.
                                TAX1 = Format(Val(ds_Tax.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(ds_Tax.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(ds_Tax.Tables(0).Rows(1)("Tax_Percentage")), "#0.00")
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
            ' On failure the rates keep whatever was assigned before the exception, starting from
            ' the zeros set above.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Builds a filter on CustomerId, LogbyDate and Status, and also stores it in the StrCond
    ''' field. "ALL", "FAILED" and "SUCCESSFUL" add these; "SalesRegister" filters the sales bills
    ''' (SBH) as GSTR_Buyer_Report does. Any other name returns an empty string.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' The field is emptied first, so each report name starts from a blank fragment. The first
        ' clause assigns rather than appends, which works only because of this reset.
        StrCond = ""
        Select Case RptName
            Case "ALL"

                If Val(txtBuyerName.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtBuyerName.Tag)

                ' Index 1 ("On") compares a single yyyymmdd day. Indexes 0, 2 and 3 all use the
                ' range, with the From date already set by the date-type handler.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond + " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond + " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

            Case "FAILED"
                If Val(txtBuyerName.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtBuyerName.Tag)
                ' The comparison is exact string equality, so the literal has to match the stored
                ' status text character for character. "SUCCESSFUL" uses = and "FAILED" uses <>
                ' with the same text, so each log row falls into exactly one of the two.
                StrCond = StrCond + " and Status <> 'Mail Sent Sucessfully'"

                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond + " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond + " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

            Case "SUCCESSFUL"
                If Val(txtBuyerName.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtBuyerName.Tag)
                StrCond = StrCond + " and Status = 'Mail Sent Sucessfully'"

                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond + " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond + " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            ' Unlike the log cases, the date clause here appears only when ChkFromDate is checked.
            ' Index 1 uses From as both ends of the range. There is no company or HSN clause,
            ' because ExcelSalesRegisterPrint sends the company id as a separate parameter.
            Case "SalesRegister"
                If Val(txtBuyerName.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(txtBuyerName.Tag)
                If Val(txtInvoiceNo.Tag) <> 0 Then StrCond = StrCond + " and SBH.Sales_Bill_Id = " & Val(txtInvoiceNo.Tag)
                If ChkFromDate.Checked = True Then StrCond = StrCond + " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
        End Select
        ' The returned string and the StrCond field hold the same value after every call.
        Return StrCond
    End Function


    ''' <summary>
    ''' Builds the sales-bill filter and runs Usp_GSTRBuyer_Report with it. If rows come back, it
    ''' opens an RDLC viewer bound to the first table; otherwise it shows "Records Not Found". The
    ''' filter always includes the company, plus the buyer, invoice, HSN code and dates when those
    ''' are set.
    ''' </summary>
    Private Function GSTR_Buyer_Report()
        Try
            Dim strsql As String
            Dim ES_Xml As XmlDocument
            Dim ssql As String
            Dim ds_CompHead As DataSet
            Dim srvVchType As WovenServ.WovenService
            Dim ds_Tax As DataSet

            Dim ds_Report As DataSet
            Dim Sp_Array() As WovenServ.SqlParameter

            Dim ds_compdet As DataSet

            Dim spStrcon As WovenServ.SqlParameter
            Dim spdocnoTo As WovenServ.SqlParameter
            Dim spytype As WovenServ.SqlParameter


            If True Then

                strsql = ""
                ES_Xml = New XmlDocument
                srvVchType = New WovenServ.WovenService
                ds_CompHead = New DataSet
                ds_Tax = New DataSet
                ds_Report = New DataSet
                spStrcon = New WovenServ.SqlParameter
                spdocnoTo = New WovenServ.SqlParameter
                spytype = New WovenServ.SqlParameter
                Dim ds_RCNOBTW As New DataSet

                ' The company clause comes from gblCompDet, not from txtCompany.Tag. The company
                ' box only has to be non-empty for ButtonShowReport to proceed.
                strsql = " and SBH.Company_Id =" & Val(gblCompDet.CompanyId).ToString

                If Val(txtBuyerName.Tag) <> 0 Then
                    strsql = strsql & " and SBH.Customer_Id=" & Val(txtBuyerName.Tag).ToString
                End If
                If Val(txtInvoiceNo.Tag) <> 0 Then
                    strsql = strsql & " and  SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
                End If
                If Trim(TextBoxHsnCode.Text) <> "" Then
                    ' HSN is matched on the box's text with apostrophes doubled. The HSN lookup
                    ' never sets a Tag, so Text is the only source.
                    strsql = strsql & " and  PDM.PHSNCode='" & Replace(Trim(TextBoxHsnCode.Text), "'", "''") & "'"
                End If
                ' Style 112 renders dates as yyyymmdd, so a plain string BETWEEN keeps calendar
                ' order, e.g. '20240101' to '20240131'. Only the check box decides whether dates
                ' filter at all. For "On" (index 1) the locked To date is not read.
                If ChkFromDate.Checked = True Then
                    strsql = strsql & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
                End If

                ' The whole filter travels as one string. The aliases SBH and PDM inside it have
                ' to match aliases in the procedure's own query for the text to apply.
                spStrcon.ParameterName = "@Strcon"
                spStrcon.DbType = WovenServ.DbType.String
                spStrcon.Value = strsql
                Sp_Array = {spStrcon}

                ' DoEvents lets the form repaint and handle input while the blocking web call
                ' runs.
                System.Windows.Forms.Application.DoEvents()
                ssql = srvVchType.FillDatasetFromProcedure("Usp_GSTRBuyer_Report", Sp_Array).OuterXml
                ds_compdet = GetDataSet(ssql, "")
                System.Windows.Forms.Application.DoEvents()

                ' A missing dataset, a missing table and an empty first table all lead to the same
                ' message and stop before any viewer is created.
                If ds_compdet Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Function
                ElseIf ds_compdet.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                ElseIf ds_compdet.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else

                    Dim frm As New frmRDLCReportViewer
                    ' The report definition is loaded from an RDLC folder under the application's
                    ' startup folder, so that file has to be deployed beside the executable.
                    Dim file1 As String = Application.StartupPath & "\RDLC\GSTR_Buyer_Report.rdlc"

                    frm.ReportViewer1.LocalReport.ReportPath = file1

                    Dim parameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

                    ' The data source name has to match the dataset name declared inside the RDLC
                    ' file. Only table 0 of the result is bound.
                    frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("GSTR_Buyer_Report", ds_compdet.Tables(0)))

                    frm.ShowInTaskbar = True
                    frm.ReportViewer1.ZoomPercent = 100
                    frm.ReportViewer1.RefreshReport()
                    ' Show is non-modal, so each click opens another viewer window.
                    frm.Show()
                End If
            End If

        Catch ex As Exception
            ' Any exception ends the method with just its message shown.
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Builds a purchase-receipt filter and runs USP_GSTR_Report with it. It counts distinct
    ''' suppliers and receipts, totals net and cess once per receipt, and writes the results into a
    ''' new Excel sheet. Rows 1 to 4 hold the summary, row 5 the column titles, and row 6 onward one
    ''' line per result row. The workbook is then saved under the name chosen in a save dialog.
    ''' </summary>
    Private Function Excel_GSTR1_Report()
        System.Windows.Forms.Application.DoEvents()
        ' The wait cursor is put back to default on each early exit, after the sheet is built and
        ' in the outer Catch.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim strsql As String
            Dim ES_Xml As XmlDocument
            Dim ssql As String
            Dim ds_CompHead As DataSet
            Dim srvVchType As WovenServ.WovenService
            Dim ds_Tax As DataSet

            Dim ds_Report As DataSet
            Dim Sp_Array() As WovenServ.SqlParameter

            Dim ds_compdet As DataSet
            Dim ds_rcNo As DataSet

            Dim spStrcon As WovenServ.SqlParameter
            Dim spdocnoTo As WovenServ.SqlParameter
            Dim spytype As WovenServ.SqlParameter

            If True Then

                strsql = ""
                ES_Xml = New XmlDocument
                srvVchType = New WovenServ.WovenService
                ds_CompHead = New DataSet
                ds_Tax = New DataSet
                ds_Report = New DataSet
                spStrcon = New WovenServ.SqlParameter
                spdocnoTo = New WovenServ.SqlParameter
                spytype = New WovenServ.SqlParameter
                Dim ds_RCNOBTW As New DataSet

                ' The prh alias and column names differ from the sales queries. The buyer box's
                ' Tag is used as the supplier id and the invoice box's Tag as the receipt id.
                strsql = " and prh.Company_Id =" & Val(gblCompDet.CompanyId).ToString

                If Val(txtBuyerName.Tag) <> 0 Then
                    strsql = strsql & " and prh.Supplier_Id=" & Val(txtBuyerName.Tag).ToString
                End If
                If Val(txtInvoiceNo.Tag) <> 0 Then
                    strsql = strsql & " and  prh.PurId=" & Val(txtInvoiceNo.Tag).ToString
                End If
                If ChkFromDate.Checked = True Then
                    ' Unlike the sales-bill builders, the To picker is always read here, whatever
                    ' the date type.
                    strsql = strsql & " and Convert(varchar(10),prh.PurDate,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

                spStrcon.ParameterName = "@Strcon"
                spStrcon.DbType = WovenServ.DbType.String
                spStrcon.Value = strsql
                Sp_Array = {spStrcon}

                System.Windows.Forms.Application.DoEvents()
                ssql = srvVchType.FillDatasetFromProcedure("USP_GSTR_Report", Sp_Array).OuterXml
                ' The same result XML is loaded three times. The counting loops below remove rows
                ' from ds_compdet and ds_Report, while ds_rcNo is walked in full to write the
                ' detail lines.
                ds_Report = GetDataSet(ssql, "")
                ds_compdet = GetDataSet(ssql, "")
                ds_rcNo = GetDataSet(ssql, "")
                System.Windows.Forms.Application.DoEvents()


                ' Only ds_Report is checked, since the other two sets are built from the same XML
                ' text.
                If ds_Report Is Nothing Then
                    MsgBox("Records Not Found")
                    Me.Cursor = Cursors.Default
                    Exit Function
                ElseIf ds_Report.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Me.Cursor = Cursors.Default
                    Exit Function
                ElseIf ds_Report.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Me.Cursor = Cursors.Default
                    Exit Function
                End If

                Dim summRowCount As Long = 0
                Dim sumNetAmount As Double = 0
                Dim sumCessAmount As Double = 0
                Dim SupplierRowCount As Long = 0

                ' An exception anywhere in the two counting loops is caught here. The summary then
                ' keeps whatever counts and sums had been reached.
                Try
                    If Not ds_Report.Tables(0).Rows.Count = 0 Then
                        ' Counts distinct suppliers by repeatedly taking the first remaining row,
                        ' selecting every row with the same Supplier_Name, counting one and
                        ' removing them all. For suppliers A, A, B, C, A the passes remove three A
                        ' rows, then B, then C, giving 3. Exit For stops the loop as soon as the
                        ' table is empty, well before the original row count is reached.
                        For j As Integer = 0 To ds_compdet.Tables(0).Rows.Count - 1
                            Dim drSuppRows() As DataRow

                            ' Apostrophes in the name are doubled so the DataTable.Select
                            ' expression stays a valid quoted literal.
                            drSuppRows = ds_compdet.Tables(0).Select("Supplier_Name='" & ds_compdet.Tables(0).Rows(0)("Supplier_Name").ToString.Replace("'", "''") & "'")
                            If drSuppRows.Length <> 0 Then
                                SupplierRowCount = SupplierRowCount + 1
                                For K As Integer = 0 To drSuppRows.Length - 1
                                    ds_compdet.Tables(0).Rows.Remove(drSuppRows(K))
                                Next
                            End If

                            If ds_compdet.Tables(0).Rows.Count = 0 Then
                                Exit For
                            End If
                        Next
                        ' Counts receipts the same way, by PO_Receipt_Id. Net_Amount and
                        ' CessAmount are added from only the first row of each group, so a receipt
                        ' spread over several rows is totalled once. A receipt on three rows, each
                        ' showing net 1000, adds 1000 to the sum, not 3000.
                        For j As Integer = 0 To ds_Report.Tables(0).Rows.Count - 1
                            Dim drSuppRows() As DataRow

                            ' The id is compared as quoted text, with no apostrophe doubling.
                            drSuppRows = ds_Report.Tables(0).Select("PO_Receipt_Id='" & ds_Report.Tables(0).Rows(0)("PO_Receipt_Id").ToString & "'")
                            If drSuppRows.Length <> 0 Then
                                summRowCount = summRowCount + 1
                                sumNetAmount = sumNetAmount + drSuppRows(0)("Net_Amount")
                                sumCessAmount = sumCessAmount + drSuppRows(0)("CessAmount")
                                For K As Integer = 0 To drSuppRows.Length - 1
                                    ds_Report.Tables(0).Rows.Remove(drSuppRows(K))
                                Next
                            End If

                            If ds_Report.Tables(0).Rows.Count = 0 Then
                                Exit For
                            End If
                        Next
                    End If
                Catch ex As Exception

                End Try
                Application.DoEvents()

                ' Starts a new Excel process through COM and adds a worksheet to a new workbook,
                ' so Excel has to be installed on the machine.
                Dim xlApp As New Excel.Application
                Dim xlWorkSheet1 As Excel.Worksheet
                xlWorkSheet1 = CType(xlApp.Workbooks.Add.Worksheets.Add, Excel.Worksheet)
                With xlWorkSheet1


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


                    ' Rows 1 and 2 are merged bands across A to I. Trim drops the trailing space
                    ' of the title literal.
                    .Cells(1, 1).Value = Trim("Summary for GSTR ")
                    .Range("A1:I1").Merge()
                    .Cells(1, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Range("A1:I1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Range("A1:I1").Font.Size = 11
                    .Range("A1:I1").Font.Bold = True
                    .Range("A1:I1").Font.Name = "Times New Roman"

                    .Range("A2:I2").Merge()
                    .Range("A2:I2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                    .Range("A3:I3").Font.Size = 9
                    .Range("A3:I3").Font.Bold = True
                    .Range("A3:I3").Font.Name = "Times New Roman"

                    ' Row 3 holds the summary labels, with their values directly below in row 4:
                    ' suppliers in A, invoices in C, invoice value in E, taxable value in H (a
                    ' formula set after the loop) and cess in I.
                    .Cells(3, 1).Value = "No. of Suppliers"
                    .Cells(3, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(3, 2).Value = " "
                    .Cells(3, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(3, 3).Value = "No.of Invoices"
                    .Cells(3, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(3, 4).Value = " "
                    .Cells(3, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(3, 5).Value = "Total Invoice Value"
                    .Cells(3, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 6).Value = " "
                    .Cells(3, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 7).Value = " "
                    .Cells(3, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                    .Cells(3, 8).Value = "Total Taxable Value"
                    .Cells(3, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(3, 9).Value = "Total Cess"
                    .Cells(3, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Range("A4:I4").Font.Size = 9
                    .Range("A4:I4").Font.Bold = False
                    .Range("A4:I4").Font.Name = "Times New Roman"


                    .Cells(4, 1).Value = SupplierRowCount
                    .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 3).Value = summRowCount
                    .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(4, 5).Value = sumNetAmount
                    .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 5).NumberFormat = "#,##0.00"


                    .Cells(4, 9).Value = sumCessAmount
                    .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(4, 9).NumberFormat = "#,##0.00"


                    .Range("A5:I5").Font.Size = 9
                    .Range("A5:I5").Font.Bold = True
                    .Range("A5:I5").Font.Name = "Times New Roman"


                    ' Row 5 holds the detail column titles, so detail lines start at row 6.
                    .Cells(5, 1).Value = "GSTIN/UIN of Supplier"
                    .Cells(5, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 2).Value = "Supplier Name"
                    .Cells(5, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 3).Value = "Invoice Number"
                    .Cells(5, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 4).Value = "Invoice Date"
                    .Cells(5, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 5).Value = "Invoice Value"
                    .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 6).Value = "Place of Supply"
                    .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 7).Value = "Rate"
                    .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 8).Value = "Taxable Value"
                    .Cells(5, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(5, 9).Value = "Cess Amount"
                    .Cells(5, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Range("A5:I5").WrapText = True
                    .Range("A5:I5").Font.Size = 9
                    .Range("A5:I5").Font.Bold = True
                    .Range("A5:I5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                    .Range("A5:I5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                    .Range("A5:I5").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                End With

                ' i starts at 5 and is increased before each write, so the first result row lands
                ' on row 6 and i ends on the last written row.
                Dim i As Integer = 5
                Dim PRRNo As String = ""
                For Each row As DataRow In ds_rcNo.Tables(0).Rows
                    i = i + 1
                    System.Windows.Forms.Application.DoEvents()

                    xlWorkSheet1.Range("A" & i.ToString & ":" & "I" & i.ToString).Font.Size = 9
                    xlWorkSheet1.Range("A" & i.ToString & ":" & "I" & i.ToString).Font.Bold = False
                    xlWorkSheet1.Range("A" & i.ToString & ":" & "I" & i.ToString).Font.Name = "Times New Roman"

                    xlWorkSheet1.Cells(i, 1).Value = row("GSTNo")
                    xlWorkSheet1.Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    xlWorkSheet1.Cells(i, 2).Value = row("Supplier_Name")
                    xlWorkSheet1.Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    xlWorkSheet1.Cells(i, 3).Value = row("PO_Receipt_No")
                    xlWorkSheet1.Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    xlWorkSheet1.Cells(i, 4).Value = row("PO_Receipt_Date")
                    xlWorkSheet1.Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    xlWorkSheet1.Cells(i, 4).NumberFormat = "dd-MMM-yy"

                    xlWorkSheet1.Cells(i, 5).Value = row("Net_Amount")
                    xlWorkSheet1.Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    xlWorkSheet1.Cells(i, 5).NumberFormat = "#,##0.00"


                    xlWorkSheet1.Cells(i, 6).Value = row("PlaceofSupply")
                    xlWorkSheet1.Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    xlWorkSheet1.Cells(i, 7).Value = row("Rate")
                    xlWorkSheet1.Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    xlWorkSheet1.Cells(i, 7).NumberFormat = "#,##0.00"


                    xlWorkSheet1.Cells(i, 8).Value = row("TaxableValue")
                    xlWorkSheet1.Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    xlWorkSheet1.Cells(i, 8).NumberFormat = "#,##0.00"

                    ' Cess is written only on the first row of each consecutive run with the same
                    ' PO_Receipt_No; later rows in the run get a blank. For R1, R1, R2 the cess
                    ' appears on rows 6 and 8 and row 7 is blank. This depends on the rows of a
                    ' receipt being adjacent in the result. PRRNo starts empty, so the first row
                    ' shows its cess unless its receipt number is empty.
                    If PRRNo <> row("PO_Receipt_No").ToString Then
                        xlWorkSheet1.Cells(i, 9).Value = row("CessAmount")
                        xlWorkSheet1.Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        xlWorkSheet1.Cells(i, 9).NumberFormat = "#,##0.00"

                        PRRNo = row("PO_Receipt_No").ToString
                    Else
                        xlWorkSheet1.Cells(i, 9).Value = ""
                        xlWorkSheet1.Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    End If

                    System.Windows.Forms.Application.DoEvents()
                Next

                ' The taxable total can only be written once i is known. With one detail row, i is
                ' 6 and the formula is =SUM(H6:H6).
                xlWorkSheet1.Cells(4, 8).Formula = "=SUM(H6:H" & i.ToString & ")"
                xlWorkSheet1.Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                Me.Cursor = Cursors.Default

                Dim fileName = ""
                Dim strm As Stream
                Dim dlg As New SaveFileDialog
                ' The dialog result is not examined. An empty FileName is treated as cancel.
                dlg.ShowDialog()
                Dim Status As Boolean = True
                If Not dlg.FileName = "" Then

                    ' The extension is always appended to the dialog's name, so a name entered as
                    ' report becomes report.xlsx.
                    fileName = dlg.FileName & ".xlsx"

                    Try
                        ' Saving through the worksheet writes its whole workbook.
                        xlWorkSheet1.SaveAs(fileName)

                        ' Excel is quit and both COM references released only on this
                        ' successful-save path. An exception during save is swallowed by the empty
                        ' Catch.
                        xlApp.Quit()
                        releaseObject(xlApp)
                        releaseObject(xlWorkSheet1)
                        MessageBox.Show("Report Exported Successfully", Me.Text, MessageBoxButtons.OK)
                    Catch
                    End Try
                Else
                    ' On cancel the references are released without calling Quit.
                    releaseObject(xlApp)
                    releaseObject(xlWorkSheet1)
                End If

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try


    End Function

    ''' <summary>
    ''' Runs each time the form is activated, so it replaces any address ExcelSalesRegisterPrint
    ''' stored from the header procedure.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub
    ''' <summary>
    ''' Resets the filters and shows the session company when the form first loads.
    ''' </summary>
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Init()

    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only a non-empty company box is required before the report runs; no other filter is
    ''' validated.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If

        GSTR_Buyer_Report()

    End Sub

    ''' <summary>
    ''' Fetches the company name and address through USP_COMPANY_Header_RdlcPrint, then runs
    ''' USP_Sales_Register_RdlcReport with the SalesRegister condition, TAX1, TAX2 and the company
    ''' id. It writes a 14-column sheet with titles, one line per bill and a totals row. It saves
    ''' the workbook with "Excel.XLS" appended to the chosen name and opens the saved file. Missing
    ''' header or register rows stop the method with "Records Not Found".
    ''' </summary>
    Private Function ExcelSalesRegisterPrint()
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ssql As String
            Dim ES_Xml As XmlDocument
            Dim srvVchType As WovenServ.WovenService
            Dim ds As DataSet
            Dim sp As WovenServ.SqlParameter
            Dim spdocno As WovenServ.SqlParameter
            Dim spVatPer2 As WovenServ.SqlParameter
            Dim spcomid As WovenServ.SqlParameter
            Dim spby_date As WovenServ.SqlParameter
            Dim spCompanyId As WovenServ.SqlParameter
            Dim spVatPer1 As WovenServ.SqlParameter
            Dim ssql9 As String
            Dim sp_Array() As WovenServ.SqlParameter


            ES_Xml = New XmlDocument
            srvVchType = New WovenServ.WovenService
            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Application.DoEvents()
            ds = New DataSet

            sp = New WovenServ.SqlParameter
            spcomid = New WovenServ.SqlParameter
            spdocno = New WovenServ.SqlParameter
            spby_date = New WovenServ.SqlParameter
            spVatPer1 = New WovenServ.SqlParameter
            spVatPer2 = New WovenServ.SqlParameter
            spCompanyId = New WovenServ.SqlParameter
            Dim ds999 As New DataSet

            spcomid.ParameterName = "@Company_Id"
            spcomid.DbType = WovenServ.DbType.Int64
            ' An empty Tag gives Val = 0, which is still sent as the company id.
            spcomid.Value = Val(txtCompany.Tag)

            sp_Array = {spcomid}
            System.Windows.Forms.Application.DoEvents()
            ssql9 = srvVchType.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", sp_Array).OuterXml
            System.Windows.Forms.Application.DoEvents()
            ds999 = GetDataSet(ssql9, "")

            ' Without a header row the export stops before the register query is sent.
            If ds999 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds999.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds999.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            System.Windows.Forms.Application.DoEvents()
            ' Overwrites the shared field with the format Address1,Address2,City - Zip_Code, which
            ' goes into row 2 of the sheet.
            companyAddress = Trim(ds999.Tables(0).Rows(0)("Address1")) & "," & Trim(ds999.Tables(0).Rows(0)("Address2")) & "," & Trim(ds999.Tables(0).Rows(0)("City")) & " - " & Trim(ds999.Tables(0).Rows(0)("Zip_Code"))

            sp.ParameterName = "@Strcond"
            sp.DbType = WovenServ.DbType.String
            ' Calling Condition also updates the StrCond field as a side effect.
            sp.Value = Condition("SalesRegister")

            spVatPer1.ParameterName = "@VatPer1"
            spVatPer1.DbType = WovenServ.DbType.Double
            spVatPer1.Value = TAX1

            spVatPer2.ParameterName = "@VatPer2"
            spVatPer2.DbType = WovenServ.DbType.Double
            spVatPer2.Value = TAX2

            spCompanyId.ParameterName = "@Company_Id"
            ' The same company id was sent as Int64 to the header procedure; here it goes as a
            ' String parameter.
            spCompanyId.DbType = WovenServ.DbType.String
            spCompanyId.Value = Val(txtCompany.Tag)

            System.Windows.Forms.Application.DoEvents()
            sp_Array = {sp, spVatPer1, spVatPer2, spCompanyId}
            System.Windows.Forms.Application.DoEvents()
            ssql = srvVchType.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", sp_Array).OuterXml
            System.Windows.Forms.Application.DoEvents()
            ds = GetDataSet(ssql, "")
            System.Windows.Forms.Application.DoEvents()


            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If


            Dim CompAddress As String = ""
            ' Holds Company_Name from the header row and is written into the merged A1 band.
            CompAddress = Trim(ds999.Tables(0).Rows(0)("Company_Name"))
            Dim CompanyTitle As String = ""
            Dim SubCaption As String = ""
            ' With no customer chosen SubCaption stays empty and row 3 is a blank band.
            If Val(txtBuyerName.Tag) = 0 Then
            Else
                SubCaption = " For the Customer : " & Trim(txtBuyerName.Text)
            End If

            System.Windows.Forms.Application.DoEvents()
            System.Windows.Forms.Application.DoEvents()
            Dim xlApp As New Excel.Application
            Dim xlWorkSheet1 As Excel.Worksheet
            xlWorkSheet1 = CType(xlApp.Workbooks.Add.Worksheets.Add, Excel.Worksheet)
            With xlWorkSheet1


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

                .Cells(1, 1).Value = Trim(CompAddress)
                .Range("A1:N1").Merge()
                .Range("A1:N1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(1, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:N1").Font.Size = 11
                .Range("A1:N1").Font.Bold = True
                .Cells(2, 1).Value = Trim(companyAddress)

                .Range("A2:N2").Merge()
                .Cells(2, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A2:N2").Font.Size = 9
                .Range("A2:N2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 1).Value = Trim(SubCaption)
                .Range("A3:N3").Merge()
                .Cells(3, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A3:N3").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A3:N3").Font.Size = 9
                .Range("A3:N3").Font.Bold = True
                .Range("A3:N3").Font.Name = "Arial"

                .Range("A4:N4").Merge()
                .Range("A4:N4").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 1).Value = "Customer Name"
                .Cells(5, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 2).Value = "Bill No"
                .Cells(5, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 3).Value = "Bill Date"
                .Cells(5, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 4).Value = "Discount"
                .Cells(5, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The rate text is built into the titles. With TAX1 = 5.00 the title reads "VAT
                ' 5.00% Amount", and with no rates loaded it reads "VAT 0% Amount".
                .Cells(5, 5).Value = "VAT " & Trim(TAX1.ToString) & "% Amount"
                .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 6).Value = "VAT " & Trim(TAX1.ToString) & "%"
                .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 7).Value = "VAT " & Trim(TAX2.ToString) & "% Amount"
                .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 8).Value = "VAT " & Trim(TAX2.ToString) & "%"
                .Cells(5, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 9).Value = "Total Vat"
                .Cells(5, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 10).Value = "Total CST"
                .Cells(5, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 11).Value = "Non Taxable Amount"
                .Cells(5, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 12).Value = "Sales Amount (With Tax)"
                .Cells(5, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 13).Value = "Sales Amount (With out Tax)"
                .Cells(5, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 14).Value = "Cancelled"
                .Cells(5, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Range("A5:N5").WrapText = True
                .Range("A5:N5").Font.Size = 10
                .Range("A5:N5").Font.Bold = True
                .Range("A5:N5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:N5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:N5").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            End With

            ' Detail rows start at 6, under the titles in row 5, and i ends on the last bill row.
            Dim i As Integer = 5
            For Each row As DataRow In ds.Tables(0).Rows
                i = i + 1
                System.Windows.Forms.Application.DoEvents()

                xlWorkSheet1.Cells(i, 1).Value = row("Customer_Name")
                xlWorkSheet1.Cells(i, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                xlWorkSheet1.Cells(i, 2).Value = (row("Sales_Bill_No"))
                xlWorkSheet1.Cells(i, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' The value written is the ToString text of the date. Whether it becomes a date
                ' cell depends on how Excel reads that text.
                xlWorkSheet1.Cells(i, 3).NumberFormat = "MM/dd/yyyy"
                xlWorkSheet1.Cells(i, 3).Value = (row("Sales_Bill_Date").ToString)
                xlWorkSheet1.Cells(i, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' IIf turns a zero into an empty string so zero amounts show as blank cells. This
                ' IIf pattern repeats for the other amount columns.
                xlWorkSheet1.Cells(i, 4).Value = IIf(Val(row("Discount_Amount")) <> 0, Val(row("Discount_Amount")), "")
                xlWorkSheet1.Cells(i, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                xlWorkSheet1.Cells(i, 5).Value = IIf(Val(row("VATAmount1")) <> 0, Val(row("VATAmount1")), "")
                xlWorkSheet1.Cells(i, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Column F is filled only when the row's VATPer1 equals TAX1. The value is
                ' VATAmount1 × TAX1 / 100, so 2000 at 5 gives 100. It is blank when the rate
                ' differs or the product is zero.
                xlWorkSheet1.Cells(i, 6).Value = IIf(row("VATPer1") = TAX1, IIf((Val(row("VATAmount1") * Val(TAX1)) / 100) = Val(0), "", ((row("VATAmount1") * TAX1) / 100)), "")

                xlWorkSheet1.Cells(i, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                xlWorkSheet1.Cells(i, 7).Value = IIf(Val(row("VATAmount2")) <> 0, Val(row("VATAmount2")), "")
                xlWorkSheet1.Cells(i, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Same rule for the second rate: 1500 at TAX2 = 12 gives 180, and a different
                ' VATPer2 gives a blank.
                xlWorkSheet1.Cells(i, 8).Value = IIf(row("VATPer2") = TAX2, IIf((Val(row("VATAmount2") * Val(TAX2)) / 100) = Val(0), "", (Val(row("VATAmount2")) * Val(TAX2) / 100)), "")

                xlWorkSheet1.Cells(i, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                xlWorkSheet1.Cells(i, 9).Value = IIf(Val(row("Total_VatAmount")) <> 0, Val(row("Total_VatAmount")), "")
                xlWorkSheet1.Cells(i, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                xlWorkSheet1.Cells(i, 10).Value = IIf(Val(row("CST_Amount")) <> 0, Val(row("CST_Amount")), "")
                xlWorkSheet1.Cells(i, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                xlWorkSheet1.Cells(i, 11).Value = IIf(Val(row("NonTaxAmount")) <> 0, Val(row("NonTaxAmount")), "")
                xlWorkSheet1.Cells(i, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                xlWorkSheet1.Cells(i, 12).Value = IIf(Val(row("SalesAmt")) <> 0, Val(row("SalesAmt")), "")
                xlWorkSheet1.Cells(i, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Amount without tax is SalesAmt − Total_VatAmount − CST_Amount, for example 11800
                ' − 1800 − 0 = 10000. It is blank when the result is zero.
                xlWorkSheet1.Cells(i, 13).Value = IIf(Val(row("SalesAmt")) - Val(row("Total_VatAmount")) - Val(row("CST_Amount")) <> 0, Val(row("SalesAmt")) - Val(row("Total_VatAmount")) - Val(row("CST_Amount")), "")
                xlWorkSheet1.Cells(i, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                xlWorkSheet1.Cells(i, 14).Value = IIf(Val(row("Cancel_Amount")) <> 0, Val(row("Cancel_Amount")), "")
                xlWorkSheet1.Cells(i, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                System.Windows.Forms.Application.DoEvents()
            Next

            ' Totals go one row below the last bill. The SUM ranges start at row 5, whose title
            ' text SUM skips. With 10 bills i is 15, the totals row is 16 and the formula is
            ' =SUM(D5:D15).
            xlWorkSheet1.Cells(i + 1, 4).Formula = "=SUM(D5:D" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 5).Formula = "=SUM(E5:E" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ' Columns F and H are rounded to two decimals because the computed products can carry
            ' more.
            xlWorkSheet1.Cells(i + 1, 6).Formula = "=round(SUM(F5:F" & i.ToString & "),2)"
            xlWorkSheet1.Cells(i + 1, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 7).Formula = "=SUM(G5:G" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 8).Formula = "=round(SUM(H5:H" & i.ToString & "),2)"
            xlWorkSheet1.Cells(i + 1, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 9).Formula = "=SUM(I5:I" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 10).Formula = "=SUM(J5:J" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 11).Formula = "=SUM(K5:K" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 12).Formula = "=SUM(L5:L" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 13).Formula = "=SUM(M5:M" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            xlWorkSheet1.Cells(i + 1, 14).Formula = "=SUM(N5:N" & i.ToString & ")"
            xlWorkSheet1.Cells(i + 1, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            ' Bolds the totals row so it stands apart from the bill rows above.
            xlWorkSheet1.Range("A" & (i + 1).ToString & ":" & "N" & (i + 1).ToString).Font.Size = 10
            xlWorkSheet1.Range("A" & (i + 1).ToString & ":" & "N" & (i + 1).ToString).Font.Bold = True

            Me.Cursor = Cursors.Default

            Dim fileName = ""
            Dim strm As Stream
            Dim dlg As New SaveFileDialog
            dlg.ShowDialog()
            Dim Status As Boolean = True
            If Not dlg.FileName = "" Then

                ' "Excel.XLS" is appended to the chosen name, so Sales becomes SalesExcel.XLS.
                fileName = dlg.FileName & Trim("Excel") & ".XLS"

                Try
                    xlWorkSheet1.SaveAs(fileName)
                    xlApp.Quit()
                    releaseObject(xlApp)
                    releaseObject(xlWorkSheet1)

                    ' Opens the saved file with its associated program, only after SaveAs
                    ' succeeded. Errors on this path are swallowed by the empty Catch.
                    Process.Start(fileName)


                Catch
                End Try
            Else
                releaseObject(xlApp)
                releaseObject(xlWorkSheet1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' ReleaseComObject lowers the reference count of the COM wrapper. Setting obj to Nothing
    ''' clears only this method's ByVal parameter, not the caller's variable. GC.Collect in Finally
    ''' runs whether the release succeeds or throws.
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
    ''' Cancel puts every filter back to its initial state through Init.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' Clicking the label sends a synthetic F2 so it opens the same search as the key.
    ''' </summary>
    Private Sub LabelBuyerName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBuyerName.Click
        Dim ES As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, ES)
    End Sub

    ''' <summary>
    ''' Both F2 and Enter open the customer search.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerName.KeyDown

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Customer_Help()

        End If
    End Sub

    ''' <summary>
    ''' Emptying the box also clears Tag, which drops the customer filter. Editing the text without
    ''' emptying it leaves the previous id in Tag, so filters keep using the last chosen customer.
    ''' </summary>
    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyerName.KeyUp
        If Len(txtBuyerName.Text) = 0 Then
            txtBuyerName.Text = ""
            txtBuyerName.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the pickers consistent with the chosen date type. The year's "01/01/" is typed into
    ''' Text, which reads the same in any culture.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        ' Index 0 leaves both ends of the range editable.
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            ' Index 1 copies To into From and locks To. Every builder then reads the single day
            ' from From.
            DateTimePickerFromDate.Value = DateTimePickerToDate.Value
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' Index 2 locks From at the first day of the current month, taken from Today rather
            ' than gDate.
            DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking the company label opens the company search as if F2 were pressed.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        Dim ES As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, ES)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    ''' <summary>
    ''' Trim here means text made only of spaces also clears the company id.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp

        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub
    Private Sub LabelNameError_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub
    ''' <summary>
    ''' F2 or Enter opens the sales bill search.
    ''' </summary>
    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SalesBill_Help()
        End If
    End Sub
    ''' <summary>
    ''' Emptying the invoice box clears its Tag, which removes the invoice filter from every
    ''' builder.
    ''' </summary>
    Private Sub txtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyUp
        If Len(txtInvoiceNo.Text) = 0 Then
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Clicking the label opens the bill search as if F2 were pressed.
    ''' </summary>
    Private Sub LblInvNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblInvNo.Click
        Dim ES As New KeyEventArgs(Keys.F2)
        txtInvoiceNo_KeyDown(sender, ES)
    End Sub
    ''' <summary>
    ''' Offers bills of the current company and fiscal year with Type 'R', narrowed to the chosen
    ''' customer when its Tag is positive. A pick also replaces the buyer's name and id with the
    ''' bill's customer, so the two filters stay consistent.
    ''' </summary>
    Private Sub SalesBill_Help()

        Dim StrSearch As String = ""
        Dim Search As New clsGblSearch
        Dim SrchBrk As New clsGblSearch.ELMEVEX_SalesBillType

        Try

            StrSearch = " And SBH.Company_Id = " & Val(gblCompDet.CompanyId)
            If Val(txtBuyerName.Tag) > 0 Then StrSearch = StrSearch & " And SBH.Customer_Id = " & Val(txtBuyerName.Tag)
            StrSearch = StrSearch & " And SBH.Type= 'R'"

            StrSearch = StrSearch & " And SBH.Fiscal_Year= '" & Replace(gblFiscalYear, "'", "''") & "'"

            SrchBrk = Search.ELMEVEX_SalesBillHelp(Trim(txtInvoiceNo.Text), StrSearch, True)

            If SrchBrk.Ret = True Then
                txtInvoiceNo.Text = Trim(SrchBrk.Sales_Bill_No)
                txtInvoiceNo.Tag = Val(SrchBrk.Sales_Bill_Id)
                txtBuyerName.Text = Trim(SrchBrk.Customer_Name)
                txtBuyerName.Tag = Val(SrchBrk.Customer_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub

    Private Sub TextBoxHsnCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxHsnCode.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            HsnCode_Help()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same bill filter as SalesBill_Help but sets only the HSN text. Tag is left alone,
    ''' since the report reads Text.
    ''' </summary>
    Private Sub HsnCode_Help()

        Dim StrSearch As String = ""
        Dim Search As New clsGblSearch
        Dim SrchBrk As New clsGblSearch.ELMEVEX_HsnCodeType

        Try


            StrSearch = " And SBH.Company_Id = " & Val(gblCompDet.CompanyId)
            If Val(txtBuyerName.Tag) > 0 Then StrSearch = StrSearch & " And SBH.Customer_Id = " & Val(txtBuyerName.Tag)
            StrSearch = StrSearch & " And SBH.Type= 'R'"

            StrSearch = StrSearch & " And SBH.Fiscal_Year= '" & Replace(gblFiscalYear, "'", "''") & "'"

            SrchBrk = Search.ELMEVEX_HsnCodeHelp(Trim(TextBoxHsnCode.Text), StrSearch, True)

            If SrchBrk.Ret = True Then
                TextBoxHsnCode.Text = Trim(SrchBrk.PHSNCode)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Clicking the label opens the HSN search as if F2 were pressed.
    ''' </summary>
    Private Sub LabelHSNCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelHSNCode.Click
        Dim ES As New KeyEventArgs(Keys.F2)
        TextBoxHsnCode_KeyDown(sender, ES)
    End Sub

    ''' <summary>
    ''' Emptying the box clears both Text and Tag, which removes the HSN filter from
    ''' GSTR_Buyer_Report.
    ''' </summary>
    Private Sub TextBoxHsnCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxHsnCode.KeyUp
        If Len(TextBoxHsnCode.Text) = 0 Then
            TextBoxHsnCode.Text = ""
            TextBoxHsnCode.Tag = ""
        End If
    End Sub
End Class
End Namespace
