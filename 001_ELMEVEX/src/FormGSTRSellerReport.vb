' Builds GSTR purchase and sales reports for one company from filters the user picks on this form.
' The lookup helpers fill the seller, invoice, HSN and company boxes, each keeping the display
' text in Text and the numeric id in Tag. The report routines turn those boxes and the date
' pickers into a text of " and ..." clauses, pass it to a stored procedure through WovenService,
' and turn the XML reply into a DataSet with GetDataSet. The results then go either to an RDLC
' viewer or, through Excel COM automation, to a saved workbook. StrCond, companyAddress and
' TAX1/TAX2 are shared between methods, so the VAT columns of the sales register carry rates only
' after Get_Tax_Master has filled TAX1 and TAX2.
Namespace ELMEVEX
''' <summary>
''' Every lookup box follows one rule: Text shows the chosen name and Tag holds its id. Filters test
''' Val(Tag) &lt;&gt; 0, so an empty Tag means that filter is not applied.
''' </summary>
Public Class FormGSTRSellerReport
    ''' <summary>
    ''' This is a field of the SqlClient type; the report methods declare local arrays with the same
    ''' name, which hide it inside those methods.
    ''' </summary>
    Public DbParameter As System.Data.SqlClient.SqlParameter
    ''' <summary>
    ''' Condition writes its result here and also returns it; ClearText resets it to empty.
    ''' </summary>
    Private StrCond As String
    ''' <summary>
    ''' Set from the global company details each time the form is activated, and overwritten by
    ''' ExcelSalesRegisterPrint from the database header row before it prints row 2.
    ''' </summary>
    Private companyAddress As String

    ''' <summary>
    ''' Lowest active tax percentage for the fiscal year, filled by Get_Tax_Master and used by
    ''' ExcelSalesRegisterPrint for column headers and the rate-1 VAT column; 0 until loaded.
    ''' </summary>
    Private TAX1 As Decimal
    ''' <summary>
    ''' Second-lowest active tax percentage, or 0 when fewer or more than two rates exist.
    ''' </summary>
    Private TAX2 As Decimal
    ''' <summary>
    ''' Resets every filter and then fills the company box from the logged-in company, so the form
    ''' starts with the current company chosen.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(False)
        txtSeller.Focus()
        txtCompany.Text = Trim(gblCompDet.Company)
        ' Val gives a numeric id, so Val(txtCompany.Tag) later reads it back directly.
        txtCompany.Tag = Val(gblCompDet.CompanyId)

    End Sub
    Private Sub ClearText()

        StrCond = ""
        ' Both pickers start at the application date gDate, so a first run covers one day.
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        txtSeller.Text = ""
        txtSeller.Tag = ""
        ' Index 0 is the custom range; if the index actually changes, SelectedIndexChanged
        ' re-enables both pickers.
        ComboBoxDateType.SelectedIndex = 0
        ' Checked means the date clauses are added to the report conditions; cleared means no date
        ' limit.
        ChkFromDate.Checked = True
        txtInvoiceNo.Text = ""
        ' Clearing Tag as well as Text matters, because the filters read the id from Tag.
        txtInvoiceNo.Tag = ""

    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)


    End Sub

    ''' <summary>
    ''' Opens the customer search limited to active sundry-creditor accounts of the current company
    ''' or marked common, and copies the pick into txtSeller.
    ''' </summary>
    Private Sub Seller_Help()
        Dim cond As String = ""

        Dim SH As New clsGblSearch
        Dim cust As New clsGblSearch.ELMEVEX_CustomerType

        Try

            cond &= " and tc.Active = 'Y'"
            cond &= " and GroupName = 'Sundry Creditors'"
            ' Uses gblCompId, while the report filters use gblCompDet.CompanyId.
            cond &= " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
            ' The typed text is passed as the starting search text; Ret is True only when a row
            ' was picked, so cancelling leaves both fields as they were.
            cust = SH.ELMEVEX_CustomerHelp(Trim(txtSeller.Text), cond, "")
            If cust.Ret = True Then
                txtSeller.Text = Trim(cust.Customer_Name)
                txtSeller.Tag = Val(cust.Customer_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try


    End Sub

    ''' <summary>
    ''' Opens the active-company search and copies the pick into txtCompany. ButtonShowReport only
    ''' checks that this box is not empty; GSTR_Seller_Report filters on gblCompDet.CompanyId
    ''' instead.
    ''' </summary>
    Private Sub Company_Help()
        Dim cond As String = ""

        Dim SH As New clsGblSearch
        Dim cust As New clsGblSearch.ELMEVEX_CompanyType

        Try
            cond &= " and Active = 'Y'"
            cust = SH.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), cond)
            If cust.Ret = True Then
                txtCompany.Text = Trim(cust.Company_Name)
                txtCompany.Tag = Val(cust.Company_Id)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the active tax percentages for the current fiscal year in ascending order into TAX1
    ''' and TAX2. Both are reset to 0 first, so every early exit or error leaves them at 0.
    ''' </summary>
    Private Sub Get_Tax_Master()

        Dim DL As New WovenServ.WovenService
        Dim Ods As New DataSet
        Dim xmlstring As String
        Dim SelQry As String
        Dim tax As String = "0.00"
        TAX1 = 0
        TAX2 = 0
        Try
            ' Single quotes in the fiscal year are doubled so the literal stays one SQL string.
            SelQry = " select Tax_Percentage from ELMEVEX_TAX_MST Where Active='Y' and Fiscal_Year = '" & Replace(Trim(gblFiscalYear), "'", "''") & "' order by Tax_Percentage "
            xmlstring = DL.ExecuteQuery(Trim(SelQry)).OuterXml
            Ods = GetDataSet(xmlstring, "")
            If Ods Is Nothing Then Exit Sub
            If Ods.Tables.Count = 0 Then Exit Sub
            If Ods.Tables(0).Rows.Count = 0 Then Exit Sub
            If Not Ods Is Nothing Then
                If Ods.Tables.Count > 0 Then
                    If Ods.Tables(0).Rows.Count > 0 Then
                        ' One row fills TAX1 only; two rows fill TAX1 then TAX2 in ascending
                        ' order. For example, rates 5 and 12 give TAX1 = 5.00 and TAX2 = 12.00.
                        ' Three or more rows match no case, so both stay 0.
                        Select Case Val(Ods.Tables(0).Rows.Count)
                            Case 1
                                ' Format yields text such as "5.00", which is converted back to
                                ' Decimal on assignment.
                                TAX1 = Format(Val(Ods.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(Ods.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(Ods.Tables(0).Rows(1)("Tax_Percentage")), "#0.00")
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
    ''' Filters on CustomerId, Status and LogbyDate for the three log names, and the sales bills (SBH)
    ''' on the screen's dates for "SalesRegister". Any other name leaves StrCond empty and returns "".
    ''' For "On" (index 1) only the From date is compared; every other date type uses From..To inclusive.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' The field is cleared first, so a name that matches no case returns "" rather than the
        ' previous call's filter.
        StrCond = ""
        Select Case RptName

            Case "ALL"
                ' An empty Tag gives Val = 0, so no customer clause is added.
                If Val(txtSeller.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtSeller.Tag)
                End If

                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond &= " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond &= " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

            Case "FAILED"
                If Val(txtSeller.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtSeller.Tag)
                End If
                ' Status is compared against this exact text, spelling included; any other status
                ' counts as failed here.
                StrCond &= " and Status <> 'Mail Sent Sucessfully'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond &= " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond &= " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If


            Case "SUCCESSFUL"
                If Val(txtSeller.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtSeller.Tag)
                End If
                StrCond &= " and Status = 'Mail Sent Sucessfully'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond &= " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond &= " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

            Case "SalesRegister"
                ' The seller, purchase bill and HSN code chosen name no sales bill, so only the dates apply, as GSTR_Seller_Report takes them.
                If ChkFromDate.Checked = True Then StrCond = " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
        End Select

        Return StrCond
    End Function

    ''' <summary>
    ''' Builds the purchase filter from the screen, runs Usp_GSTRSeller_Report, and shows the first
    ''' result table in the GSTR_Seller_Report RDLC in a new viewer window. It returns no value, and
    ''' every error is shown in a message box.
    ''' </summary>
    Private Function GSTR_Seller_Report()
        Try
            Dim Cond As String = ""
            Dim xmlstring As String
            Dim xmldoc As New Xml.XmlDocument
            Dim DL As New WovenServ.WovenService
            Dim DSTable As New DataSet
            Dim DbParameter(0) As WovenServ.SqlParameter
            Dim DbStrcon As New WovenServ.SqlParameter
            Dim dbPurId As New WovenServ.SqlParameter
            Dim dbSupId As New WovenServ.SqlParameter
            Dim ods As New DataSet


            ' The company always comes from the global company details, not from the txtCompany
            ' box.
            Cond = " and PBH.Company_Id =" & Val(gblCompDet.CompanyId).ToString
            ' Each clause starts with " and ", the same form that Condition and the lookup helpers
            ' build. For example, seller Tag 42 with no invoice or HSN gives " and PBH.Company_Id
            ' =<id> and PBH.Supplier_Id=42".
            If Val(txtSeller.Tag) <> 0 Then Cond &= " and PBH.Supplier_Id=" & Val(txtSeller.Tag).ToString
            If Val(txtInvoiceNo.Tag) <> 0 Then Cond &= " and  PBH.PurId=" & Val(txtInvoiceNo.Tag).ToString
            ' The HSN code is read from Text, since SellerHsnCode_Help sets no Tag; quotes are
            ' doubled to keep the literal intact.
            If Trim(TextBoxHsnCode.Text) <> "" Then Cond &= " and  PDM.PHSNCode='" & Trim(TextBoxHsnCode.Text).Replace("'", "''") & "'"
            If ChkFromDate.Checked = True Then
                ' Style 112 renders the date as yyyymmdd text, so BETWEEN compares strings. It
                ' orders correctly only while DtToYMD yields the same eight-digit form, and both
                ' ends are inclusive. With ChkFromDate cleared, no date limit applies. For "On"
                ' (index 1) only the From date is compared.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    Cond &= " and convert(varchar(10),PBH.PurInvDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    Cond &= " and convert(varchar(10),PBH.PurInvDate,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            End If

            ' The whole filter travels as one string parameter named @Strcon.
            DbStrcon.ParameterName = "@Strcon"
            DbStrcon.DbType = WovenServ.DbType.String
            DbStrcon.Value = Cond

            DbParameter(0) = DbStrcon

            ' DoEvents lets the form repaint before and after the blocking service call.
            Application.DoEvents()
            xmlstring = DL.FillDatasetFromProcedure("Usp_GSTRSeller_Report", DbParameter).OuterXml
            DSTable = GetDataSet(xmlstring, "")
            Application.DoEvents()

            ' A null DataSet, a DataSet with no tables, or a first table with no rows each end
            ' with the same "Records Not Found" message.
            If DSTable Is Nothing Then
                MsgBox("Records Not Found")

                Exit Function
            Else
                If DSTable.Tables.Count = 0 Then
                    MsgBox("Records Not Found")

                    Exit Function
                End If
            End If


            If DSTable.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")

                Exit Function
            End If

            Dim reportViewer As New frmRDLCReportViewer
            Dim pReportName As String

            ' The report definition is loaded from an RDLC folder next to the executable, so it
            ' must be deployed there.
            pReportName = Application.StartupPath & "\RDLC\GSTR_Seller_Report.rdlc"

            reportViewer.ReportViewer1.LocalReport.ReportPath = pReportName

            Dim reportData As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            ' The ReportDataSource name must match the dataset name inside the RDLC, or the report
            ' cannot bind its data.
            reportViewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("GSTR_Seller_Report", DSTable.Tables(0)))
            reportViewer.ShowInTaskbar = True
            reportViewer.ReportViewer1.ZoomPercent = 100
            reportViewer.ReportViewer1.RefreshReport()
            ' Show is modeless, so this method returns while the viewer stays open with its own
            ' data.
            reportViewer.Show()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Runs USP_GSTR_Report with a purchase filter and writes a GSTR summary sheet through Excel
    ''' COM. The sheet has a title in row 1, the summary labels in row 3 and their values in row 4,
    ''' column headers in row 5, and one line per result row from row 6. The user then picks a file
    ''' name to save it. Excel is quit and its references released on every path that reaches the
    ''' save step.
    ''' </summary>
    Private Function Excel_GSTR1_Report()
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim Cond As String
            Dim xmlstring As String
            Dim xmldoc As New Xml.XmlDocument
            Dim DL As New WovenServ.WovenService
            Dim DSTable1 As New DataSet
            Dim DSTable2 As New DataSet
            Dim DSTable3 As New DataSet
            Dim DbParameter(0) As WovenServ.SqlParameter
            Dim DbStrcon As New WovenServ.SqlParameter
            Dim dbPurId As New WovenServ.SqlParameter
            Dim dbSupId As New WovenServ.SqlParameter
            Dim ods As New DataSet

            Cond = ""
            Cond = " and prh.Company_Id =" & Val(gblCompDet.CompanyId).ToString
            If Val(txtSeller.Tag) <> 0 Then Cond &= " and prh.Supplier_Id=" & Val(txtSeller.Tag).ToString
            If Val(txtInvoiceNo.Tag) <> 0 Then Cond &= " and  prh.PurId=" & Val(txtInvoiceNo.Tag).ToString
            ' There is no separate case for "On" here; the range always runs From..To inclusive on
            ' prh.PurDate.
            If ChkFromDate.Checked = True Then
                Cond &= " and Convert(varchar(10),prh.PurDate,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            End If

            DbStrcon.ParameterName = "@Strcon"
            DbStrcon.DbType = WovenServ.DbType.String
            DbStrcon.Value = Cond

            DbParameter(0) = DbStrcon

            Application.DoEvents()
            xmlstring = DL.FillDatasetFromProcedure("USP_GSTR_Report", DbParameter).OuterXml
            ' The same XML is parsed three times. Two copies are consumed by the row-removing
            ' counts below, so the third still holds every row for writing the sheet.
            DSTable1 = GetDataSet(xmlstring, "")
            DSTable2 = GetDataSet(xmlstring, "")
            DSTable3 = GetDataSet(xmlstring, "")
            Application.DoEvents()

            If DSTable1 Is Nothing Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            Else
                If DSTable1.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Me.Cursor = Cursors.Default
                    Exit Function
                End If
            End If

            If DSTable1.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            End If
            Dim Invoice_Count As Long = 0
            Dim Tot_InvoiceValue As Double = 0
            Dim Tot_CessAmount As Double = 0
            Dim Supplier_EWCount As Long = 0
            Try
                ' Any error while counting is caught and dropped, so the sheet is still built with
                ' whatever totals were reached.
                If DSTable1.Tables(0).Rows.Count <> 0 Then
                    ' Counts distinct suppliers by taking the first remaining row, selecting every
                    ' row with the same name, removing them all and adding one. For example, names
                    ' A, A, B: the first pass removes both A rows (count 1), the second removes B
                    ' (count 2), and the empty table ends the loop. The loop bound is fixed at the
                    ' start, but each pass removes at least one row, so it never needs more passes
                    ' than that.
                    For i As Integer = 0 To DSTable2.Tables(0).Rows.Count - 1
                        ' Quotes in the name are doubled so the Select filter expression stays
                        ' valid.
                        Dim drr() As DataRow = DSTable2.Tables(0).Select("Supplier_Name='" & DSTable2.Tables(0).Rows(0)("Supplier_Name").ToString.Replace("'", "''") & "'")
                        If drr.Length <> 0 Then
                            Supplier_EWCount += 1
                            For j As Integer = 0 To drr.Length - 1
                                DSTable2.Tables(0).Rows.Remove(drr(j))
                            Next
                        End If
                        If DSTable2.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                    For i As Integer = 0 To DSTable1.Tables(0).Rows.Count - 1
                        ' Groups the rows by PO_Receipt_Id the same way to count invoices. Only
                        ' the first row of each group adds to the totals, so a value repeated on
                        ' every line of an invoice counts once. For example, two rows of receipt 7
                        ' with Net_Amount 500 add 500, not 1000.
                        Dim drr() As DataRow = DSTable1.Tables(0).Select("PO_Receipt_Id='" & DSTable1.Tables(0).Rows(0)("PO_Receipt_Id").ToString & "'")
                        If drr.Length <> 0 Then
                            Invoice_Count += 1
                            ' Null amounts are skipped rather than added as zero.
                            If Not IsDBNull(drr(0)("Net_Amount")) Then Tot_InvoiceValue = Tot_InvoiceValue + drr(0)("Net_Amount")
                            If Not IsDBNull(drr(0)("CessAmount")) Then Tot_CessAmount = Tot_CessAmount + drr(0)("CessAmount")
                            For j As Integer = 0 To drr.Length - 1
                                DSTable1.Tables(0).Rows.Remove(drr(j))
                            Next
                        End If

                        If DSTable1.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try

            Application.DoEvents()

            Dim ExcelApp As New Excel.ApplicationClass
            ' A new workbook is created and a sheet is added to it; only that sheet is written and
            ' saved.
            Dim ExcelSheet As Excel.Worksheet = ExcelApp.Workbooks.Add.Worksheets.Add

            Try
            With ExcelSheet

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
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)


                ' Row 1 is the title merged across A..I; row 2 is an empty merged spacer.
                .Cells(1, 1).Value = Trim("Summary for GSTR ")
                .Range("A1:I1").Merge()

                .Cells(1, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:I1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                With .Range("A1:I1").Font
                    .Size = 11
                    .Bold = True
                    .Name = "Times New Roman"
                End With

                .Range("A2:I2").Merge()
                .Range("A2:I2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                With .Range("A3:I3").Font
                    .Size = 9
                    .Bold = True
                    .Name = "Times New Roman"
                End With
                ' Row 3 holds the summary labels and row 4 their values directly below; the blank
                ' label cells keep the bordered grid unbroken.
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

                With .Range("A4:I4").Font
                    .Size = 9
                    .Bold = False
                    .Name = "Times New Roman"
                End With

                ' The supplier and invoice counts come from the grouping loops above; Total
                ' Taxable Value in H4 is filled by a formula after the detail rows are written.
                .Cells(4, 1).Value = Supplier_EWCount
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(4, 3).Value = Invoice_Count
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(4, 5).Value = Tot_InvoiceValue
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5).NumberFormat = "#,##0.00"
                .Cells(4, 9).Value = Tot_CessAmount
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9).NumberFormat = "#,##0.00"

                With .Range("A5:I5").Font
                    .Size = 9
                    .Bold = True
                    .Name = "Times New Roman"
                End With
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
                With .Range("A5:I5").Font
                    .Size = 9
                    .Bold = True
                End With
                .Range("A5:I5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:I5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:I5").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' SNo starts at the header row 5 and is increased before each write, so the first
                ' detail row is 6.
                Dim SNo As Integer = 5
                Dim InvoiceNo As String = ""
                For Each dr As DataRow In DSTable3.Tables(0).Rows
                    SNo = SNo + 1
                    Application.DoEvents()
                    With .Range("A" & SNo.ToString & ":I" & SNo.ToString).Font
                        .Size = 9
                        .Bold = False
                        .Name = "Times New Roman"
                    End With
                    .Cells(SNo, 1).Value = dr.Item("GSTNo")
                    .Cells(SNo, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 2).Value = dr.Item("Supplier_Name")
                    .Cells(SNo, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 3).Value = dr.Item("PO_Receipt_No")
                    .Cells(SNo, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 4).Value = dr.Item("PO_Receipt_Date")
                    .Cells(SNo, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 4).NumberFormat = "dd-MMM-yy"
                    .Cells(SNo, 5).Value = dr.Item("Net_Amount")
                    .Cells(SNo, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 5).NumberFormat = "#,##0.00"
                    .Cells(SNo, 6).Value = dr.Item("PlaceofSupply")
                    .Cells(SNo, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 7).Value = dr.Item("Rate")
                    .Cells(SNo, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 7).NumberFormat = "#,##0.00"
                    .Cells(SNo, 8).Value = dr.Item("TaxableValue")
                    .Cells(SNo, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(SNo, 8).NumberFormat = "#,##0.00"
                    ' Cess is printed only on the first of consecutive rows with the same
                    ' PO_Receipt_No, so an invoice's cess is not repeated. For example, receipts
                    ' A, A, B put cess on rows 6 and 8 and leave row 7 blank. This relies on the
                    ' procedure returning an invoice's rows together.
                    If InvoiceNo <> dr.Item("PO_Receipt_No").ToString Then
                        .Cells(SNo, 9).Value = dr.Item("CessAmount")
                        .Cells(SNo, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                        .Cells(SNo, 9).NumberFormat = "#,##0.00"
                        InvoiceNo = dr.Item("PO_Receipt_No").ToString

                    Else
                        .Cells(SNo, 9).Value = ""
                        .Cells(SNo, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    End If

                    Application.DoEvents()

                Next

                ' Written after the loop so the last row is known. For example, three detail rows
                ' leave SNo at 8, giving =SUM(H6:H8).
                .Cells(4, 8).Formula = "=SUM(H6:H" & SNo.ToString & ")"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            End With
            Catch ex As Exception
                ' If building the sheet fails, Excel is closed without a save prompt, the COM
                ' references are released, and the error is rethrown to the outer handler, which
                ' shows it and restores the cursor.
                ExcelApp.DisplayAlerts = False
                ExcelApp.Quit()
                releaseObject(ExcelApp)
                releaseObject(ExcelSheet)
                Throw
            End Try


            ' The cursor is restored before the save dialog so the user is not left with a wait
            ' cursor.
            Me.Cursor = Cursors.Default

            Dim strExcelFileName As String
            strExcelFileName = ""
            Dim saveFileDialog1 As New SaveFileDialog()
            ' The dialog result is not read; an empty FileName, as after cancelling, is treated as
            ' no save.
            saveFileDialog1.ShowDialog()
            Dim hFileExists As Boolean = True

            If saveFileDialog1.FileName <> "" Then
                ' ".xlsx" is appended to whatever name the dialog returns.
                strExcelFileName = saveFileDialog1.FileName & ".xlsx"
                Try
                    ' Excel is quit before the COM references are released. A failure while saving
                    ' or quitting is shown, and Excel is then closed without saving.
                    ExcelSheet.SaveAs(strExcelFileName)
                    ExcelApp.Quit()
                    releaseObject(ExcelApp)
                    releaseObject(ExcelSheet)
                    MessageBox.Show("Report Exported Successfully", Me.Text, MessageBoxButtons.OK)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ExcelApp.DisplayAlerts = False
                    ExcelApp.Quit()
                    releaseObject(ExcelApp)
                    releaseObject(ExcelSheet)
                End Try
            Else
                ' Without a file name, Excel is closed without prompting and the workbook is
                ' discarded.
                ExcelApp.DisplayAlerts = False
                ExcelApp.Quit()
                releaseObject(ExcelApp)
                releaseObject(ExcelSheet)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

            Me.Cursor = Cursors.Default
        End Try
    End Function
    ''' <summary>
    ''' Prints a sales register to Excel. It first reads the company header for the title and
    ''' address rows, then runs USP_Sales_Register_RdlcReport with the SalesRegister date filter,
    ''' TAX1/TAX2 and the company id. It writes one line per sales bill with a totals row below,
    ''' then saves under a chosen name and opens the file.
    ''' </summary>
    Private Function ExcelSalesRegisterPrint()

        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim xmlstring As String
            Dim xmldoc As New Xml.XmlDocument
            Dim DL As New WovenServ.WovenService

            Application.DoEvents()
            Application.DoEvents()
            Dim DSTable As New DataSet
            Dim DbRePort As New WovenServ.SqlParameter
            Dim compid As New WovenServ.SqlParameter
            Dim dbCri As New WovenServ.SqlParameter
            Dim Disc As New WovenServ.SqlParameter
            Dim dbVatPer1 As New WovenServ.SqlParameter
            Dim dbVatPer2 As New WovenServ.SqlParameter
            Dim dbCompanyId As New WovenServ.SqlParameter
            Dim DbParameter(0) As WovenServ.SqlParameter
            Dim Pros As String
            Dim ods As New DataSet


            compid.ParameterName = "@Company_Id"
            compid.DbType = WovenServ.DbType.Int64
            ' The company id comes from txtCompany.Tag here, unlike the purchase reports, which
            ' read the global company.
            compid.Value = Val(txtCompany.Tag)
            DbParameter(0) = compid

            Application.DoEvents()

            Pros = DL.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", DbParameter).OuterXml
            Application.DoEvents()
            ods = GetDataSet(Pros, "")
            If ods Is Nothing Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            Else
                If ods.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Me.Cursor = Cursors.Default
                    Exit Function
                End If
            End If


            If ods.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            End If

            Application.DoEvents()
            ' Overwrites the address built on Activated with the one from the header row, as
            ' "Address1,Address2,City - Zip".
            companyAddress = Trim(ods.Tables(0).Rows(0)("Address1")) & "," & Trim(ods.Tables(0).Rows(0)("Address2")) & "," & Trim(ods.Tables(0).Rows(0)("City")) & " - " & Trim(ods.Tables(0).Rows(0)("Zip_Code"))


            DbRePort.ParameterName = "@Strcond"
            DbRePort.DbType = WovenServ.DbType.String
            ' Calling Condition here also replaces the StrCond field with the SalesRegister
            ' filter.
            DbRePort.Value = Condition("SalesRegister")

            dbVatPer1.ParameterName = "@VatPer1"
            dbVatPer1.DbType = WovenServ.DbType.Double
            ' TAX1 and TAX2 are sent as they stand, so they are 0 unless Get_Tax_Master has run
            ' first.
            dbVatPer1.Value = TAX1


            dbVatPer2.ParameterName = "@VatPer2"
            dbVatPer2.DbType = WovenServ.DbType.Double
            dbVatPer2.Value = TAX2

            dbCompanyId.ParameterName = "@Company_Id"
            dbCompanyId.DbType = WovenServ.DbType.String
            dbCompanyId.Value = Val(txtCompany.Tag)

            Application.DoEvents()

            ' ReDim without Preserve discards the one-slot array used for the header call; all
            ' four slots are refilled below.
            ReDim DbParameter(3)
            DbParameter(0) = DbRePort
            DbParameter(1) = dbVatPer1
            DbParameter(2) = dbVatPer2
            DbParameter(3) = dbCompanyId
            Application.DoEvents()
            Pros = DL.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", DbParameter).OuterXml
            Application.DoEvents()

            DSTable = GetDataSet(Pros, "")

            Application.DoEvents()
            If DSTable Is Nothing Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            Else
                If DSTable.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Me.Cursor = Cursors.Default
                    Exit Function
                End If
            End If

            If DSTable.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Me.Cursor = Cursors.Default
                Exit Function
            End If

            Dim ComName As String = ""
            ComName = Trim(ods.Tables(0).Rows(0)("Company_Name"))

            Dim custName As String
            Dim strReportPeriod As String
            custName = ""
            strReportPeriod = ""

            ' The customer line is filled only when a seller is chosen; otherwise row 3 stays a
            ' blank merged row.
            If Val(txtSeller.Tag) = 0 Then
            Else
                custName = " For the Customer : " & Trim(txtSeller.Text)
            End If

            Application.DoEvents()

            Application.DoEvents()


            Dim ExcelApp As New Excel.ApplicationClass
            Dim ExcelSheet As Excel.Worksheet = ExcelApp.Workbooks.Add.Worksheets.Add


            With ExcelSheet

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
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)

                ' Rows 1 to 3 carry the company name, the address and the customer line, each
                ' merged across A..N; row 4 is an empty spacer.
                .Cells(1, 1).Value = Trim(ComName)
                .Range("A1:N1").Merge()
                .Range("A1:N1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(1, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                With .Range("A1:N1").Font
                    .Size = 11
                    .Bold = True

                End With
                .Cells(2, 1).Value = Trim(companyAddress)
                .Range("A2:N2").Merge()
                .Cells(2, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A2:N2").Font.Size = 9
                .Range("A2:N2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(3, 1).Value = Trim(custName)
                .Range("A3:N3").Merge()
                .Cells(3, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A3:N3").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                With .Range("A3:N3").Font
                    .Size = 9
                    .Bold = True
                    .Name = "Arial"
                End With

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
                ' The rate headers show TAX1 and TAX2 as numbers, so they read "VAT 0% Amount"
                ' when the rates were not loaded.
                .Cells(5, 5).Value = "VAT " & TAX1.ToString & "% Amount"
                .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 6).Value = "VAT " & TAX1.ToString & "%"
                .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 7).Value = "VAT " & TAX2.ToString & "% Amount"
                .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(5, 8).Value = "VAT " & TAX2.ToString & "%"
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
                With .Range("A5:N5").Font
                    .Size = 10
                    .Bold = True
                End With
                .Range("A5:N5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:N5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:N5").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                'Records
                Dim NewRow As Integer = 5
                For Each dr As System.Data.DataRow In DSTable.Tables(0).Rows

                    NewRow = NewRow + 1

                    Application.DoEvents()

                    .Cells(NewRow, 1).Value = dr.Item("Customer_Name")
                    .Cells(NewRow, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(NewRow, 2).Value = dr.Item("Sales_Bill_No")
                    .Cells(NewRow, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(NewRow, 3).NumberFormat = "MM/dd/yyyy"
                    .Cells(NewRow, 3).Value = dr.Item("Sales_Bill_Date").ToString
                    .Cells(NewRow, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' IIf evaluates both branches. A zero amount becomes an empty cell, so the
                    ' totals row sums only non-zero entries.
                    .Cells(NewRow, 4).Value = IIf(Val(dr.Item("Discount_Amount")) <> 0, Val(dr.Item("Discount_Amount")), "")
                    .Cells(NewRow, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(NewRow, 5).Value = IIf(Val(dr.Item("VATAmount1")) <> 0, Val(dr.Item("VATAmount1")), "")
                    .Cells(NewRow, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Filled only when the bill's VATPer1 equals TAX1, as VATAmount1 × TAX1 / 100.
                    ' For example, 1000 at 5 gives 50, while a zero product or another rate leaves
                    ' the cell blank.
                    .Cells(NewRow, 6).Value = IIf(dr.Item("VATPer1") = TAX1, IIf(Val(dr.Item("VATAmount1") * Val(TAX1)) / 100 = 0, "", (dr.Item("VATAmount1") * TAX1) / 100), "")
                    .Cells(NewRow, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(NewRow, 7).Value = IIf(Val(dr.Item("VATAmount2")) <> 0, Val(dr.Item("VATAmount2")), "")
                    .Cells(NewRow, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' Same rule for the second rate: VATAmount2 of 2000 at 12 gives 240, provided
                    ' VATPer2 equals TAX2.
                    .Cells(NewRow, 8).Value = IIf(dr.Item("VATPer2") = TAX2, IIf(Val(dr.Item("VATAmount2") * Val(TAX2)) / 100 = 0, "", Val(dr.Item("VATAmount2")) * Val(TAX2) / 100), "")
                    .Cells(NewRow, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(NewRow, 9).Value = IIf(Val(dr.Item("Total_VatAmount")) <> 0, Val(dr.Item("Total_VatAmount")), "")
                    .Cells(NewRow, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(NewRow, 10).Value = IIf(Val(dr.Item("CST_Amount")) <> 0, Val(dr.Item("CST_Amount")), "")
                    .Cells(NewRow, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(NewRow, 11).Value = IIf(Val(dr.Item("NonTaxAmount")) <> 0, Val(dr.Item("NonTaxAmount")), "")
                    .Cells(NewRow, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(NewRow, 12).Value = IIf(Val(dr.Item("SalesAmt")) <> 0, Val(dr.Item("SalesAmt")), "")
                    .Cells(NewRow, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The amount without tax is SalesAmt minus Total_VatAmount minus CST_Amount.
                    ' For example, 1150 − 100 − 50 = 1000, and a zero result is left blank.
                    .Cells(NewRow, 13).Value = IIf(Val(dr.Item("SalesAmt")) - Val(dr.Item("Total_VatAmount")) - Val(dr.Item("CST_Amount")) <> 0, Val(dr.Item("SalesAmt")) - Val(dr.Item("Total_VatAmount")) - Val(dr.Item("CST_Amount")), "")
                    .Cells(NewRow, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(NewRow, 14).Value = IIf(Val(dr.Item("Cancel_Amount")) <> 0, Val(dr.Item("Cancel_Amount")), "")
                    .Cells(NewRow, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    Application.DoEvents()

                Next dr
                ' The totals go in the row after the last bill. Each range starts at header row 5,
                ' whose text SUM skips. For example, two bills leave NewRow at 7, so row 8 holds
                ' =SUM(D5:D7).
                .Cells(NewRow + 1, 4).Formula = "=SUM(D5:D" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 5).Formula = "=SUM(E5:E" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' Both computed VAT columns are rounded to two places, since their cells hold
                ' unrounded products.
                .Cells(NewRow + 1, 6).Formula = "=round(SUM(F5:F" & NewRow.ToString & "),2)"
                .Cells(NewRow + 1, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 7).Formula = "=SUM(G5:G" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 8).Formula = "=round(SUM(H5:H" & NewRow.ToString & "),2)"
                .Cells(NewRow + 1, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 9).Formula = "=SUM(I5:I" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 10).Formula = "=SUM(J5:J" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 11).Formula = "=SUM(K5:K" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 12).Formula = "=SUM(L5:L" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 13).Formula = "=SUM(M5:M" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(NewRow + 1, 14).Formula = "=SUM(N5:N" & NewRow.ToString & ")"
                .Cells(NewRow + 1, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A" & (NewRow + 1).ToString & ":N" & (NewRow + 1).ToString & "").Font.Size = 10
                .Range("A" & (NewRow + 1).ToString & ":N" & (NewRow + 1).ToString & "").Font.Bold = True

            End With


            Me.Cursor = Cursors.Default

            Dim strExcelFileName As String
            strExcelFileName = ""
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.ShowDialog()
            Dim hFileExists As Boolean = True

            If saveFileDialog1.FileName <> "" Then
                ' "Excel.XLS" is appended to the chosen name; for example, "Sales" is saved as
                ' "SalesExcel.XLS".
                strExcelFileName = saveFileDialog1.FileName & Trim("Excel") & ".XLS"
                Try
                    ExcelSheet.SaveAs(strExcelFileName)
                    ExcelApp.Quit()
                    releaseObject(ExcelApp)
                    releaseObject(ExcelSheet)

                    ' Opens the saved file with the program the system associates with .XLS. Any
                    ' error while saving, quitting or opening is dropped without a message.
                    Process.Start(strExcelFileName)
                Catch ex As Exception
                End Try
            Else
                ' On this path the COM references are released without calling Quit.
                releaseObject(ExcelApp)
                releaseObject(ExcelSheet)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Decrements the COM wrapper's reference count for one Excel object, then forces a garbage
    ''' collection in Finally, whether or not the release threw.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)

        Try

            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)

            ' obj is passed ByVal, so setting it to Nothing clears only this parameter, not the
            ' caller's variable.
            obj = Nothing

        Catch ex As Exception

            obj = Nothing

        Finally

            GC.Collect()

        End Try

    End Sub
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilt on every activation from the global company details, so returning to the form
        ' undoes any address loaded by ExcelSalesRegisterPrint. Addr3 and Area are joined without
        ' a separator.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Only the company box is checked for text; the other filters are optional and are skipped
    ''' when their Tag is empty.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        Else
            GSTR_Seller_Report()
        End If

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel resets the form to the same state as on load, including the current company.
        Init()
    End Sub

    Private Sub LabelSeller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSeller.Click
        ' A synthetic F2 key event lets a click on the label reuse the lookup in the key handler.
        Dim r As New KeyEventArgs(Keys.F2)
        TextBoxSeller_KeyDown(sender, r)
    End Sub

    Private Sub TextBoxSeller_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeller.KeyDown
        ' Enter opens the lookup as F2 does, so pressing Enter in the box searches instead of
        ' moving on.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Seller_Help()
        End If
    End Sub

    Private Sub TextBoxSeller_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeller.KeyUp
        ' Emptying the box clears the id too, so the seller filter drops out. Editing the text
        ' without emptying it keeps the old id in Tag.
        If Len(txtSeller.Text) = 0 Then
            txtSeller.Text = ""
            txtSeller.Tag = ""
        End If

    End Sub

    ''' <summary>
    ''' Indexes follow the designer list: 0 Custom, 1 On, 2 Month to Date, 3 Year to Date. For On,
    ''' From takes the To date and To is locked. For the to-date types, From is locked at the first
    ''' of the month or year; "01/01/" reads the same in any culture.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Value = DateTimePickerToDate.Value
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' From is worked out from Today, not from the To picker, so month-to-date always
            ' starts on the first of the current month.
            DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        ' Same synthetic F2 as the seller label, here opening the company lookup.
        Dim r As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, r)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Trim is used here, so a box holding only spaces also clears the company id, whereas the
        ' seller and invoice boxes clear only when fully empty.
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            POReceiptHelp()
        End If
    End Sub

    Private Sub txtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyUp
        If Len(txtInvoiceNo.Text) = 0 Then
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Tag = ""
        End If
    End Sub
    Private Sub LblInvNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblInvNo.Click
        Dim r As New KeyEventArgs(Keys.F2)
        txtInvoiceNo_KeyDown(sender, r)
    End Sub
    ''' <summary>
    ''' Opens the purchase bill search for the current company, limited to the chosen seller when
    ''' one is set. A pick fills the invoice box and also replaces the seller with the bill's
    ''' supplier, so the two filters always agree.
    ''' </summary>
    Private Sub POReceiptHelp()
        Dim Cond As String = ""

        Dim SH As New clsGblSearch
        Dim Pinv As New clsGblSearch.ELMEVEX_PurchaseBillType

        Try

            Cond &= " And H.Company_Id =" & Val(gblCompDet.CompanyId)
            If Val(txtSeller.Tag) > 0 Then
                Cond &= " And H.Supplier_Id = " & Val(txtSeller.Tag)
            End If
            ' ORDER BY closes the condition text, so any clause added later would land after it.
            Cond &= " Order by H.PurId Desc"
            Pinv = SH.ELMEVEX_PurchaseBillNewHelp(Trim(txtInvoiceNo.Text), Cond)
            If Pinv.Ret = True Then
                txtInvoiceNo.Text = Trim(Pinv.PurInvNo)
                txtInvoiceNo.Tag = Val(Pinv.PurId)
                txtSeller.Text = Trim(Pinv.Supplier_Name)
                txtSeller.Tag = Val(Pinv.Supplier_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxHsnCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxHsnCode.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SellerHsnCode_Help()
        End If
    End Sub

    ''' <summary>
    ''' Opens the HSN search over purchase bills of the current company, limited to the chosen
    ''' seller when set. Only Text is filled, and that is what GSTR_Seller_Report reads.
    ''' </summary>
    Private Sub SellerHsnCode_Help()

        Dim cond As String = ""

        Dim SH As New clsGblSearch
        Dim HsnCode As New clsGblSearch.ELMEVEX_SellerHsnCodeType

        Try

            cond = " and PBH.Company_Id  = " & Val(gblCompDet.CompanyId)

            If Val(txtSeller.Tag) > 0 Then
                cond &= " and PBH.Supplier_Id = " & Val(txtSeller.Tag)
            End If
            HsnCode = SH.ELMEVEX_SellerHsnCodeHelp(Trim(TextBoxHsnCode.Text), cond, True)
            If HsnCode.Ret = True Then
                TextBoxHsnCode.Text = Trim(HsnCode.PHSNCode)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub LabelHSNCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelHSNCode.Click
        ' Clicking the label runs the same HSN lookup as pressing F2 in the box.
        Dim r As New KeyEventArgs(Keys.F2)
        TextBoxHsnCode_KeyDown(sender, r)
    End Sub

    Private Sub TextBoxHsnCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxHsnCode.KeyUp
        ' Emptying the box removes the HSN clause, because GSTR_Seller_Report adds it only for
        ' non-blank text.
        If Len(TextBoxHsnCode.Text) = 0 Then
            TextBoxHsnCode.Text = ""
            TextBoxHsnCode.Tag = ""
        End If
    End Sub
End Class
End Namespace
