' Builds two filings-style outputs for a chosen company. The first is a summary of sales bills to
' customers without a GST number, shown either in an RDLC viewer or written to a new Excel sheet.
' The second is a sales register workbook. The user picks the company, customer and invoice
' through search dialogs, and each picked id is kept in the text box Tag. The date controls set
' the period. Each report builds a SQL condition string from those Tags and dates, passes it as
' one parameter to a stored procedure through WovenService, and parses the XML result with
' GetDataSet. The register also reads the TAX1/TAX2 rates, which only Get_Tax_Master fills.
Imports Microsoft.Reporting.WinForms
Namespace ELMEVEX
''' <summary>
''' Each picked record lives in two places: the text box Text shows the name and its Tag holds the
''' id. Every filter reads Val(Tag), so an empty Tag reads as zero and that filter is dropped.
''' </summary>
Public Class FormGSTRB2C

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Written by Condition, which resets it on every call and returns it, and cleared again by
    ''' ClearText. No clause from an earlier report survives into the next condition.
    ''' </summary>
    Dim StrCond As String
    Public DbParameter As System.Data.SqlClient.SqlParameter
    ''' <summary>
    ''' Comma-joined company address. The Activated handler rebuilds it from the global company
    ''' details each time the form activates. ExcelSalesRegisterPrint then overwrites it from the
    ''' header procedure just before writing it to row 2.
    ''' </summary>
    Dim companyAddress As String
    Dim TAX1 As Decimal
    ''' <summary>
    ''' Second active tax percentage. It stays zero when the fiscal year has only one rate, or when
    ''' no rate loads at all.
    ''' </summary>
    Dim TAX2 As Decimal


    ''' <summary>
    ''' Returns the form to its startup state; both the Load event and the Cancel button use it. The
    ''' company is not cleared by ClearText but is reloaded here from the global company details.
    ''' </summary>
    Private Sub Init()
        Call ClearText()
        Call Enable_Disable_Controls(False)
        txtCustomer.Focus()
        txtCompany.Text = Trim(gblCompDet.Company)
        ' Val turns the global id into a number, so later Val(txtCompany.Tag) calls read it
        ' directly and a blank id becomes 0.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Only the customer and the date settings go back to defaults here. The company box and the
    ''' invoice number box keep their Text and Tag.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        ' Both pickers start on gDate, so until the user changes them the default range covers
        ' that one day.
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        txtCustomer.Text = ""
        txtCustomer.Tag = ""
        ' Setting index 0 raises SelectedIndexChanged only when the index actually changes, and
        ' that handler re-enables both pickers. If the index is already 0, no event fires and the
        ' enabled state stays as it was.
        ComboBoxDateType.SelectedIndex = 0
        chkExcel.Visible = True
        ' Ticked by default, so the GSTR1 queries and the register's condition filter on bill date
        ' unless the user unticks it.
        ChkFromDate.Checked = True
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub

    ''' <summary>
    ''' Opens the shared customer search with extra SQL fragments and copies the chosen customer's
    ''' name and id back into the box. If the search returns Ret false, Text and Tag are left as
    ''' they were.
    ''' </summary>
    Private Sub Customer_Help()
        Dim SqlStr As String
        Dim ClsSearch As clsGblSearch
        Dim PurRe As clsGblSearch.ELMEVEX_CustomerType

        SqlStr = ""

        ClsSearch = New clsGblSearch
        PurRe = New clsGblSearch.ELMEVEX_CustomerType
        ' ReportType is compared after UCase, so "o" and "O" both hide group type 'A'. Any other
        ' value hides type 'B', so exactly one group type is always excluded.
        If UCase(ReportType) = "O" Then
            SqlStr = SqlStr & " And G.Type<>'A' "
        Else
            SqlStr = SqlStr & " And G.Type<>'B' "
        End If
        ' Every fragment starts with "and", so together they extend an existing condition rather
        ' than start one. TC.Active = 'Y' limits the list to active customers.
        SqlStr = SqlStr & " and TC.Active = 'Y'"
        ' Matches customers of the chosen company plus any customer flagged Common. With no
        ' company Tag, Val gives 0, so the clause becomes Company_Id = 0 or Common = 1.
        SqlStr = SqlStr & " and (Company_Id =" & Val(txtCompany.Tag) & " or Common=1) "
        Try
            ' The trimmed text already typed in the box is passed as the starting search text for
            ' the dialog.
            PurRe = ClsSearch.ELMEVEX_CustomerHelp(Trim(txtCustomer.Text), SqlStr, "")
            If PurRe.Ret Then
                txtCustomer.Text = Trim(PurRe.Customer_Name)
                txtCustomer.Tag = Val(PurRe.Customer_Id)
            End If
        Catch ex As Exception
            ' A failed search only shows the message; the customer box keeps its previous Text and
            ' Tag.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Company search limited to active companies. The chosen id goes into txtCompany.Tag, which
    ''' every report reads for its company filter.
    ''' </summary>
    Private Sub Company_Help()
        Dim SqlStr As String
        Dim ClsSearch As clsGblSearch
        Dim PurRe As clsGblSearch.ELMEVEX_CompanyType

        SqlStr = ""

        ClsSearch = New clsGblSearch
        PurRe = New clsGblSearch.ELMEVEX_CompanyType
        Try
            SqlStr = SqlStr & " and Active = 'Y'"
            PurRe = ClsSearch.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), SqlStr)
            If PurRe.Ret Then
                txtCompany.Text = Trim(PurRe.Company_Name)
                txtCompany.Tag = Val(PurRe.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Loads up to two active tax percentages for gblFiscalYear into TAX1 and TAX2. For example,
    ''' rows 5 and 14.5 give TAX1 = 5 and TAX2 = 14.5, and a single row 5 gives TAX1 = 5 and TAX2 =
    ''' 0. With three or more rows no Select Case branch matches, so both keep the zeros set at the
    ''' start.
    ''' </summary>
    Private Sub Get_Tax_Master()
        Dim cmdStr As String
        Dim su As String
        Dim WovenServ As New WovenServ.WovenService
        Dim MasterDs As New DataSet
        Dim tax As String
        tax = "0.00"
        ' Reset first, so every early Exit Sub and every exception leaves zeros rather than rates
        ' from an earlier call.
        TAX1 = 0.0
        TAX2 = 0.0

        Try
            ' Ascending order puts the lower rate in TAX1. The fiscal year is spliced in as quoted
            ' text.
            cmdStr = " select Tax_Percentage from ELMEVEX_TAX_MST Where Active='Y' and Fiscal_Year = '" & Trim(gblFiscalYear) & "' order by Tax_Percentage "
            ' The query text runs through WovenService, and its XML result is parsed into a
            ' DataSet by GetDataSet.
            su = WovenServ.ExecuteQuery(Trim(cmdStr)).OuterXml
            MasterDs = GetDataSet(su, "")
            Dim count As Integer
            ' Three checks in turn guard the next index access: no DataSet, no table, no rows.
            ' Each one exits with both rates still zero.
            If MasterDs Is Nothing Then
                Exit Sub
            ElseIf MasterDs.Tables.Count = 0 Then
                Exit Sub
            ElseIf MasterDs.Tables(0).Rows.Count = 0 Then
                Exit Sub
            ElseIf MasterDs IsNot Nothing Then
                If MasterDs.Tables.Count > 0 Then
                    If MasterDs.Tables(0).Rows.Count > 0 Then
                        count = Val(MasterDs.Tables(0).Rows.Count)
                        ' The row count decides how many rates are taken, using only the first one
                        ' or two rows.
                        Select Case count
                            Case 1
                                ' Format rounds to two decimals as text, and assigning that text
                                ' to the Decimal field converts it back; for example, 5 becomes
                                ' "5.00" and then 5.
                                TAX1 = Format(Val(MasterDs.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Val(0)
                            Case 2
                                TAX1 = Format(Val(MasterDs.Tables(0).Rows(0).Item("Tax_Percentage")), "#0.00")
                                TAX2 = Format(Val(MasterDs.Tables(0).Rows(1).Item("Tax_Percentage")), "#0.00")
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
            ' On an exception the rates hold whatever was set before it, which is zero unless a
            ' rate had already been assigned.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a filter on LogbyDate, plus a customer clause when one is chosen. FAILED keeps rows
    ''' whose Status differs from the exact sent text, and SUCCESSFUL keeps only rows equal to it,
    ''' so that text must match the stored value character for character. "SalesRegister" filters the
    ''' sales bills (SBH) as GSTR1_Report does. Any other name returns an empty string, which adds no filter.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' Cleared first, so an unmatched report name returns an empty condition.
        StrCond = ""
        Select Case RptName
            Case "ALL"
                ' Plain assignment rather than appending is enough here, because StrCond was just
                ' emptied. The clause is added only when a customer id is set.
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                ' Index 1 filters one day on the From date; every other index filters the From..To
                ' range. Style 112 turns LogbyDate into yyyymmdd text, so the compare is between
                ' strings.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "FAILED"
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                StrCond = StrCond & " and Status <> 'Mail Sent Sucessfully'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "SUCCESSFUL"
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                StrCond = StrCond & " and Status = 'Mail Sent Sucessfully'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            Case "SalesRegister"
                ' The register's clauses use the SBH alias. Unlike the three log cases, its date
                ' clause is added only while ChkFromDate is ticked.
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(txtCustomer.Tag)
                ' Added only when a bill was picked through SalesBill_Help, which fills
                ' txtInvoiceNo.Tag.
                If Val(txtInvoiceNo.Tag) <> 0 Then StrCond = StrCond & " and SBH.Sales_Bill_Id = " & Val(txtInvoiceNo.Tag)
                ' With index 1 the upper bound is also the From date, so the Between covers a
                ' single day.
                If ChkFromDate.Checked = True Then StrCond = StrCond & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
        End Select
        ' Returns the condition through the function name; the field StrCond keeps the same text
        ' until the next call.
        Condition = StrCond

    End Function

    ''' <summary>
    ''' Fetches the B2C bill rows, counts distinct customers and invoices, totals invoice value, and
    ''' shows them in the GSTR1 summary RDLC. The rows themselves are the report's data source and
    ''' the counts go in as parameters.
    ''' </summary>
    Private Function GSTR1_Report()
        Try
            Dim temp As String
            Dim StrCondition As String = ""
            Dim xmlDoc As New Xml.XmlDocument
            Dim WovenServ As New WovenServ.WovenService

            Dim DS_Customer As DataSet = New DataSet
            Dim DS_Customer1 As DataSet = New DataSet
            Dim DS_SalesBill As DataSet = New DataSet
            Dim DbParameter As New WovenServ.SqlParameter
            Dim DbParameter1 As New WovenServ.SqlParameter
            Dim DbParameter2 As New WovenServ.SqlParameter
            Dim rowvalidate As Integer
            Dim ds2 As New DataSet
            Dim renameFile As String

            ' Company filter is always present. isnull(C.GSTNo,'') = '' keeps only bills of
            ' customers whose GST number is null or empty.
            StrCondition = " and SBH.Company_Id =" & Val(txtCompany.Tag).ToString & " and isnull(C.GSTNo,'') = ''"
            If Val(txtCustomer.Tag) <> 0 Then StrCondition = StrCondition & " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString
            ' An invoice picked through SalesBill_Help narrows the result to that one bill.
            If Val(txtInvoiceNo.Tag) <> 0 Then StrCondition = StrCondition & " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
            ' Same date rule as Condition("SalesRegister"): the filter applies only while
            ' ChkFromDate is ticked, and index 1 makes both bounds the From date.
            If ChkFromDate.Checked = True Then
                StrCondition = StrCondition & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
            End If
            ' The whole filter travels as the text of one string parameter, @Strcon, not as
            ' separate values.
            DbParameter.ParameterName = "@Strcon"
            DbParameter.DbType = ELMEVEX.WovenServ.DbType.String
            DbParameter.Value = StrCondition

            Dim params() As WovenServ.SqlParameter = {DbParameter}

            ' DoEvents lets pending window messages such as repaints run before the blocking
            ' service call.
            Application.DoEvents()

            ' The procedure's result comes back as a node, and its XML text is taken with
            ' OuterXml.
            temp = WovenServ.FillDatasetFromProcedure("USP_GSTR1_Report", params).OuterXml
            ' Three separate DataSets are parsed from the same XML. The two counting loops delete
            ' rows from DS_Customer1 and DS_Customer, so DS_SalesBill stays complete for the
            ' report's data source.
            DS_Customer = GetDataSet(temp, "")
            DS_Customer1 = GetDataSet(temp, "")
            DS_SalesBill = GetDataSet(temp, "")

            Application.DoEvents()

            ' Nothing, no table, or no rows each show the same message and return before any table
            ' is indexed.
            If DS_Customer Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf DS_Customer.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf DS_Customer.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function

            End If
            Dim NoofInv As Long = 0
            Dim totInvValue As Double = 0.0
            Dim NoofCus As Long = 0
            Dim rowvalidateRT() As DataRow
            Dim rowvalidateRT1() As DataRow

            ' Any exception inside the two counting loops is swallowed, so the report still opens
            ' with whatever counts and total were reached.
            Try
                If DS_Customer.Tables(0).Rows.Count <> 0 Then
                    Dim K As Integer
                    ' Distinct-customer count. Each pass takes the first remaining row's
                    ' Customer_Name, selects every row with that name, counts one, and removes
                    ' them. For rows A, A, B: pass one removes two rows (NoofCus 1), pass two
                    ' removes B (NoofCus 2), and the table is then empty.
                    For K = 0 To DS_Customer1.Tables(0).Rows.Count - 1
                        ' Apostrophes are doubled because DataTable.Select uses a quoted-literal
                        ' expression, so a name containing a quote still forms a valid filter.
                        rowvalidateRT = DS_Customer1.Tables(0).Select("Customer_Name='" & DS_Customer1.Tables(0).Rows(0).Item("Customer_Name").ToString.Replace("'", "''") & "'")
                        If rowvalidateRT.Length <> 0 Then
                            NoofCus += 1
                            Dim J As Integer
                            For J = 0 To rowvalidateRT.Length - 1
                                DS_Customer1.Tables(0).Rows.Remove(rowvalidateRT(J))
                            Next
                        End If
                        ' The For bound is the starting row count. Leaving once the table is empty
                        ' ends the loop after one pass per distinct name.
                        If DS_Customer1.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next


                    ' Same technique per Sales_Bill_Id, but the Net_Amount of only the first
                    ' matching row is added. For example, bill 10 in two rows with Net_Amount 500
                    ' and bill 11 with 300 give NoofInv 2 and a total of 800.
                    For I As Integer = 0 To DS_Customer.Tables(0).Rows.Count - 1
                        rowvalidateRT = DS_Customer.Tables(0).Select("Sales_Bill_Id='" & DS_Customer.Tables(0).Rows(0).Item("Sales_Bill_Id").ToString & "'")
                        If rowvalidateRT.Length <> 0 Then
                            NoofInv += 1
                            ' Net_Amount arrives as Object and is converted late-bound when added
                            ' to the Double total.
                            totInvValue += rowvalidateRT(0).Item("Net_Amount")
                            For J As Integer = 0 To rowvalidateRT.Length - 1
                                DS_Customer.Tables(0).Rows.Remove(rowvalidateRT(J))
                            Next
                        End If
                        If DS_Customer.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next

                End If

            Catch ex As Exception

            End Try


            ' The report definition is loaded from the RDLC folder under the startup path. If the
            ' file is missing or a name mismatches, the error reaches the outer Catch.
            Dim rptDoc As New frmRDLCReportViewer
            Dim filname As String = (Application.StartupPath + "\RDLC\GSTR1_Summary.rdlc")
            rptDoc.ReportViewer1.LocalReport.ReportPath = filname

            ' Parameter names NoofInv, TotalAmt and NoofCus must match those declared in
            ' GSTR1_Summary.rdlc; the numbers are added to Values as text.
            Dim param1 As New ReportParameter
            param1.Name = "NoofInv"
            param1.Values.Add(NoofInv)

            Dim param2 As New ReportParameter
            param2.Name = "TotalAmt"
            param2.Values.Add(totInvValue)

            Dim param3 As New ReportParameter
            param3.Name = "NoofCus"
            param3.Values.Add(NoofCus)
            Dim parameters As New List(Of ReportParameter)
            parameters.Add(param1)
            parameters.Add(param2)
            parameters.Add(param3)

            ' The data source name must equal the dataset name inside the report definition. It is
            ' bound to the untouched DS_SalesBill table.
            rptDoc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("GSTR1_DS_USP_GSTR1_Report", DS_SalesBill.Tables(0)))
            rptDoc.ReportViewer1.LocalReport.SetParameters(parameters)
            rptDoc.ShowInTaskbar = True
            rptDoc.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            rptDoc.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            rptDoc.ReportViewer1.ZoomPercent = 100
            ' RefreshReport renders with the data and parameters set above, and Show opens the
            ' viewer non-modally, so this form stays usable.
            rptDoc.ReportViewer1.RefreshReport()
            rptDoc.Show()

        Catch ex As Exception
            ' Any failure above shows its message; the function returns Nothing either way.
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Runs the same query and counts as GSTR1_Report, then writes the summary and one detail row
    ''' per bill into a new Excel worksheet, and saves it under the name the user picks.
    ''' </summary>
    Private Function Excel_GSTR1_Report()

        Application.DoEvents()

        ' The wait cursor is reset before the save dialog and in the outer Catch.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ds As New DataSet
            Dim ds1 As New DataSet
            Dim temp As String
            Dim StrCondition As String = ""
            Dim objDataSet As New DataSet
            Dim xmlDoc As New Xml.XmlDocument
            Dim WovenServ As New WovenServ.WovenService
            Dim myParams As New List(Of WovenServ.SqlParameter)

            Dim DS_Customer As DataSet = New DataSet
            Dim DS_Customer1 As DataSet = New DataSet
            Dim DS_SalesBill As DataSet = New DataSet
            Dim DbParameter As New WovenServ.SqlParameter
            Dim DbParameter1 As New WovenServ.SqlParameter
            Dim DbParameter2 As New WovenServ.SqlParameter
            Dim rowvalidate As Integer
            Dim ds2 As New DataSet
            Dim renameFile As String

            StrCondition = ""
            StrCondition = " and SBH.Company_Id =" & Val(txtCompany.Tag).ToString & " and isnull(C.GSTNo,'') = ''"
            If Val(txtCustomer.Tag) <> 0 Then StrCondition = StrCondition & " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString
            If Val(txtInvoiceNo.Tag) <> 0 Then StrCondition = StrCondition & " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
            ' As in GSTR1_Report, the style-112 conversion drops the time, so bills dated at any
            ' time on the To date still fall inside the range.
            If ChkFromDate.Checked = True Then StrCondition = StrCondition & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"
            DbParameter.ParameterName = "@Strcon"
            DbParameter.DbType = ELMEVEX.WovenServ.DbType.String
            DbParameter.Value = StrCondition
            Dim params() As WovenServ.SqlParameter = {DbParameter}

            Application.DoEvents()

            temp = WovenServ.FillDatasetFromProcedure("USP_GSTR1_Report", params).OuterXml
            Dim ds3 As New DataSet
            ' Three copies again: the counting loops consume DS_Customer and DS_Customer1, while
            ' DS_SalesBill feeds the detail rows.
            DS_Customer = GetDataSet(temp, "")
            DS_Customer1 = GetDataSet(temp, "")
            DS_SalesBill = GetDataSet(temp, "")

            Application.DoEvents()

            ' GoTo EndHere skips all workbook work when the procedure returns nothing usable.
            If DS_Customer Is Nothing Then
                MsgBox("Records Not Found")
                GoTo EndHere
            ElseIf DS_Customer.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                GoTo EndHere
            ElseIf DS_Customer.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                GoTo EndHere
            End If
            Dim NoofInv As Long = 0
            Dim NoofCus As Long = 0
            Dim totInvValue As Double = 0.0
            Dim rowvalidateRT() As DataRow
            Dim rowvalidateRT1() As DataRow

            ' Errors while counting are swallowed as in GSTR1_Report, and the sheet is still
            ' written with the counts reached.
            Try
                If DS_Customer.Tables(0).Rows.Count <> 0 Then
                    Dim K As Integer
                    For K = 0 To DS_Customer1.Tables(0).Rows.Count - 1
                        rowvalidateRT = DS_Customer1.Tables(0).Select("Customer_Name='" & DS_Customer1.Tables(0).Rows(0).Item("Customer_Name").ToString.Replace("'", "''") & "'")
                        If rowvalidateRT.Length <> 0 Then
                            NoofCus += 1
                            Dim J As Integer
                            For J = 0 To rowvalidateRT.Length - 1
                                DS_Customer1.Tables(0).Rows.Remove(rowvalidateRT(J))
                            Next
                        End If
                        If DS_Customer1.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                    For I As Integer = 0 To DS_Customer.Tables(0).Rows.Count - 1
                        rowvalidateRT = DS_Customer.Tables(0).Select("Sales_Bill_Id='" & DS_Customer.Tables(0).Rows(0).Item("Sales_Bill_Id").ToString & "'")
                        If rowvalidateRT.Length <> 0 Then
                            NoofInv += 1
                            totInvValue += rowvalidateRT(0).Item("Net_Amount")
                            For J As Integer = 0 To rowvalidateRT.Length - 1
                                DS_Customer.Tables(0).Rows.Remove(rowvalidateRT(J))
                            Next
                        End If
                        If DS_Customer.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception

            End Try

            Application.DoEvents()

            ' Starts Excel through COM, so Excel must be installed on the machine running the
            ' form.
            Dim ExcelApp As New Excel.Application
            Dim ExcelBook As Excel.Workbook
            Dim ExcelSheet As Excel.Worksheet
            ExcelBook = ExcelApp.Workbooks.Add
            ' All writes go to this added sheet, and SaveAs on it saves the whole workbook.
            ExcelSheet = ExcelBook.Worksheets.Add
            With ExcelSheet
                ' Widths for the nine columns A to I, which every merged row and bordered row
                ' below spans.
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
                ' Row 1 holds the title merged across A1:I1, and row 2 is an empty merged spacer.
                .Cells(1, 1).value = Trim("Summary for GSTR 1")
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

                ' Row 3 holds the summary headings. The blank headings in columns 2, 4, 6 and 7
                ' still get borders, so the grid looks continuous.
                .Cells(3, 1).Value = "No. of Receipients"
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

                ' Row 4 puts the values under their headings: customers in A, invoices in C, total
                ' value in E, and cess fixed at "0" in I. The H cell gets a formula after the
                ' loop, once the last row is known.
                .Cells(4, 1).Value = NoofCus
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 3).Value = NoofInv
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(4, 5).Value = totInvValue
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5).NumberFormat = "#,##0.00"

                .Cells(4, 9).Value = "0"
                .Cells(4, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 9).NumberFormat = "#,##0.00"

                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True
                .Range("A5:I5").Font.Name = "Times New Roman"

                ' Row 5 holds the detail headings; detail rows start at row 6.
                .Cells(5, 1).Value = "GSTIN/UIN of Recipient"
                .Cells(5, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 2).Value = "Receiver Name"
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

                ' rowcout always holds the last row written. It starts at 5, so the first bill
                ' lands on row 6.
                Dim rowcout As Integer = 5
                ' One sheet row per procedure row, in the order returned. Unlike the counts,
                ' nothing is de-duplicated here.
                For Each row As DataRow In DS_SalesBill.Tables(0).Rows
                    rowcout += 1
                    ' DoEvents before and after each row keeps the form repainting during long
                    ' exports.
                    Application.DoEvents()

                    .Range("A" + rowcout.ToString + ":I" + rowcout.ToString).Font.Size = 9
                    .Range("A" + rowcout.ToString + ":I" + rowcout.ToString).Font.Bold = False
                    .Range("A" + rowcout.ToString + ":I" + rowcout.ToString).Font.Name = "Times New Roman"

                    .Cells(rowcout, 1).Value = row.Item("GSTNo")
                    .Cells(rowcout, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 2).Value = row.Item("Customer_Name")
                    .Cells(rowcout, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 3).Value = row.Item("Sales_Bill_No")
                    .Cells(rowcout, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 4).Value = row.Item("Sales_Bill_Date")
                    .Cells(rowcout, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    ' The date cell is shown in day-month-year form whatever the row value's type.
                    .Cells(rowcout, 4).NumberFormat = "dd-MMM-yy"

                    .Cells(rowcout, 5).Value = row.Item("Net_Amount")
                    .Cells(rowcout, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowcout, 5).NumberFormat = "#,##0.00"

                    .Cells(rowcout, 6).Value = row.Item("PlaceofSupply")
                    .Cells(rowcout, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 7).Value = row.Item("Rate")
                    .Cells(rowcout, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowcout, 7).NumberFormat = "#,##0.00"

                    .Cells(rowcout, 8).Value = row.Item("TaxableValue")
                    .Cells(rowcout, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowcout, 8).NumberFormat = "#,##0.00"

                    .Cells(rowcout, 9).Value = row.Item("CessAmount")
                    .Cells(rowcout, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                    .Cells(rowcout, 9).NumberFormat = "#,##0.00"

                    Application.DoEvents()
                Next
                ' Sums Taxable Value from the first to the last detail row; for example, three
                ' bills give =SUM(H6:H8).
                .Cells(4, 8).Formula = "=SUM(H6:H" + rowcout.ToString + ")"
                .Cells(4, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

            End With

            Me.Cursor = Cursors.Default
            Dim ss As String = ""

            Dim sfd As New SaveFileDialog
            ' The dialog returns an empty FileName when cancelled, which takes the Else branch.
            sfd.ShowDialog()
            Dim CreateFolder As Boolean = True
            If sfd.FileName <> "" Then
                ' ".xlsx" is appended to whatever name comes back; for example, "Summary" becomes
                ' "Summary.xlsx".
                ss = sfd.FileName + ".xlsx"
                Try
                    ' Save, Quit and release run in that order. Any error among them is swallowed
                    ' without a message.
                    ExcelSheet.SaveAs(ss)
                    ExcelApp.Quit()
                    releaseObject(ExcelApp)
                    releaseObject(ExcelSheet)
                Catch ex As Exception
                End Try
            Else
                releaseObject(ExcelApp)
                releaseObject(ExcelSheet)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
            GoTo EndHere
        End Try
' Shared exit for the no-records path and the outer Catch.
EndHere:

        Exit Function


    End Function

    ''' <summary>
    ''' Rebuilt each time the form activates. The pattern is Addr1, Addr2, then Addr3 and Area
    ''' joined with no separator, then City-Pincode; for example,
    ''' "Line1,Line2,Line3Zone,Town-000000".
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) + ","
        companyAddress = companyAddress + Trim(gblCompDet.Addr2) + ","
        companyAddress = companyAddress + Trim(gblCompDet.Addr3) + Trim(gblCompDet.Area) + ","
        companyAddress = companyAddress + Trim(gblCompDet.City) + "-" + Trim(gblCompDet.Pincode)
    End Sub

    ''' <summary>
    ''' Load only runs Init, so every control starts from ClearText's defaults.
    ''' </summary>
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the company text is checked; the id sent to the filters comes from txtCompany.Tag.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        ' The chkExcel tick chooses between the Excel export and the RDLC viewer.
        If chkExcel.Checked = True Then Excel_GSTR1_Report() Else GSTR1_Report()
    End Sub

    ''' <summary>
    ''' Builds the sales register workbook. It first reads the company header row, then calls the
    ''' register procedure with Condition("SalesRegister"), the two tax rates and the company id. It
    ''' writes 14 columns with a totals row, saves the workbook and opens it.
    ''' </summary>
    Private Function ExcelSalesRegisterPrint()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim su As String
            Dim xmlDoc As New Xml.XmlDocument
            Dim WovenServ As New WovenServ.WovenService
            Application.DoEvents()
            Dim ParamArr() As WovenServ.SqlParameter

            Application.DoEvents()
            Dim MasterDs As New DataSet
            Dim DbParameter As New WovenServ.SqlParameter
            Dim DbParameter1 As New WovenServ.SqlParameter
            Dim DbParameter2 As New WovenServ.SqlParameter
            Dim DbParameter3 As New WovenServ.SqlParameter
            Dim DbParameter8 As New WovenServ.SqlParameter
            Dim DbParameter9 As New WovenServ.SqlParameter
            Dim DbParameter10 As New WovenServ.SqlParameter
            Dim DS As New DataSet

            ' The header procedure receives the company id as an Int64 parameter.
            DbParameter1.ParameterName = "@Company_Id"
            DbParameter1.DbType = ELMEVEX.WovenServ.DbType.Int64
            DbParameter1.Value = Val(txtCompany.Tag)

            ParamArr = New WovenServ.SqlParameter() {DbParameter1}


            Application.DoEvents()
            su = WovenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", ParamArr).OuterXml

            Application.DoEvents()
            MasterDs = GetDataSet(su, "")
            ' Without a header row the register stops before the second call, because the company
            ' name and address come from this row.
            If MasterDs Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf MasterDs.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf MasterDs.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Application.DoEvents()
            ' The address comes from the database row, overriding the value the Activated handler
            ' built.
            companyAddress = Trim(MasterDs.Tables(0).Rows(0).Item("Address1")) + "," + Trim(MasterDs.Tables(0).Rows(0).Item("Address2")) + "," + Trim(MasterDs.Tables(0).Rows(0).Item("City")) + " - " + Trim(MasterDs.Tables(0).Rows(0).Item("Zip_Code"))


            DbParameter.ParameterName = "@Strcond"
            DbParameter.DbType = ELMEVEX.WovenServ.DbType.String
            ' Condition("SalesRegister") carries only the customer, invoice and date clauses. The
            ' company goes separately in @Company_Id.
            DbParameter.Value = Condition("SalesRegister")

            DbParameter8.ParameterName = "@VatPer1"
            DbParameter8.DbType = ELMEVEX.WovenServ.DbType.Double
            ' TAX1 and TAX2 are whatever Get_Tax_Master last set; they are zero if it has not run.
            DbParameter8.Value = TAX1

            DbParameter9.ParameterName = "@VatPer2"
            DbParameter9.DbType = ELMEVEX.WovenServ.DbType.Double
            DbParameter9.Value = TAX2

            DbParameter10.ParameterName = "@Company_Id"
            ' Here the company id goes out with a String DbType, unlike the Int64 used for the
            ' header call.
            DbParameter10.DbType = ELMEVEX.WovenServ.DbType.String
            DbParameter10.Value = Val(txtCompany.Tag)

            Application.DoEvents()
            ParamArr = New WovenServ.SqlParameter() {DbParameter, DbParameter8, DbParameter9, DbParameter10}

            Application.DoEvents()
            su = WovenServ.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", ParamArr).OuterXml
            Application.DoEvents()
            DS = GetDataSet(su, "")

            Application.DoEvents()

            ' Same three ordered checks as before, this time on the register rows.
            If DS Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf DS.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim strCompanyName As String = ""
            ' Row 1 of the sheet shows this name from the header row.
            strCompanyName = Trim(MasterDs.Tables(0).Rows(0).Item("Company_Name"))


            Dim strAddress As String = ""

            Dim strCustomer As String = ""
            If Val(txtCustomer.Tag) = 0 Then

            Else
                strCustomer = " For the Customer : " + Trim(txtCustomer.Text)
            End If
            Application.DoEvents()


            Application.DoEvents()

            Dim ExcelApp As New Excel.Application
            Dim ExcelBook As Excel.Workbook
            Dim ExcelSheet As Excel.Worksheet
            ExcelBook = ExcelApp.Workbooks.Add
            ExcelSheet = ExcelBook.Worksheets.Add
            With ExcelSheet
                ' Widths for the fourteen columns A to N; the merged heading rows span the same
                ' width.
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

                .Cells(1, 1).value = Trim(strCompanyName)
                .Range("A1:N1").Merge()
                .Range("A1:N1").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(1, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:N1").Font.Size = 11
                .Range("A1:N1").Font.Bold = True
                .Cells(2, 1).value = Trim(companyAddress)
                .Range("A2:N2").Merge()
                .Cells(2, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A2:N2").Font.Size = 9
                .Range("A2:N2").BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                ' Row 3 is filled from strAddress, which is still an empty string at this point.
                .Cells(3, 1).value = Trim(strAddress)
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

                ' The rate values are built into the VAT headings, so the column titles change
                ' with TAX1 and TAX2.
                .Cells(5, 5).Value = "VAT " + TAX1.ToString + "% Amount"
                .Cells(5, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 6).Value = "VAT " + TAX1.ToString + "%"
                .Cells(5, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                .Cells(5, 7).Value = "VAT " + TAX2.ToString + "% Amount"
                .Cells(5, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(5, 8).Value = "VAT " + TAX2.ToString + "%"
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


                Dim rowcout As Integer = 5
                ' One sheet row per register row, starting at row 6 as in the GSTR1 export.
                For Each Row As DataRow In DS.Tables(0).Rows
                    rowcout += 1
                    Application.DoEvents()
                    .Cells(rowcout, 1).Value = Row.Item("Customer_Name")
                    .Cells(rowcout, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 2).Value = Row.Item("Sales_Bill_No")
                    .Cells(rowcout, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 3).NumberFormat = "MM/dd/yyyy"
                    ' The value is written as the row's ToString text, after the number format has
                    ' been set on the cell.
                    .Cells(rowcout, 3).Value = Row.Item("Sales_Bill_Date").ToString
                    .Cells(rowcout, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Zero amounts are written as "" so their cells stay blank. The same IIf
                    ' pattern repeats for columns 4 to 14.
                    .Cells(rowcout, 4).Value = IIf(Val(Row.Item("Discount_Amount")) <> 0, Val(Row.Item("Discount_Amount")), "")
                    .Cells(rowcout, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 5).Value = IIf(Val(Row.Item("VATAmount1")) <> 0, Val(Row.Item("VATAmount1")), "")
                    .Cells(rowcout, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Filled only when the row's VATPer1 equals TAX1. Then it shows VATAmount1 ×
                    ' TAX1 / 100; for example, 1000 at 5 gives 50. Any other rate, or a zero
                    ' product, leaves the cell blank.
                    .Cells(rowcout, 6).Value = IIf(Row.Item("VATPer1") = TAX1, IIf(Val(Row.Item("VATAmount1") * Val(TAX1)) / 100 = 0, "", (Row.Item("VATAmount1") * TAX1) / 100), "")
                    .Cells(rowcout, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))


                    .Cells(rowcout, 7).Value = IIf(Val(Row.Item("VATAmount2")) <> 0, Val(Row.Item("VATAmount2")), "")
                    .Cells(rowcout, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Same rule for the second rate: VATAmount2 × TAX2 / 100 is shown only when
                    ' VATPer2 equals TAX2.
                    .Cells(rowcout, 8).Value = IIf(Row.Item("VATPer2") = TAX2, IIf(Val(Row.Item("VATAmount2") * Val(TAX2)) / 100 = 0, "", (Val(Row.Item("VATAmount2")) * Val(TAX2)) / 100), "")
                    .Cells(rowcout, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 9).Value = IIf(Val(Row.Item("Total_VatAmount")) <> 0, Val(Row.Item("Total_VatAmount")), "")
                    .Cells(rowcout, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 10).Value = IIf(Val(Row.Item("CST_Amount")) <> 0, Val(Row.Item("CST_Amount")), "")
                    .Cells(rowcout, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 11).Value = IIf(Val(Row.Item("NonTaxAmount")) <> 0, Val(Row.Item("NonTaxAmount")), "")
                    .Cells(rowcout, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 12).Value = IIf(Val(Row.Item("SalesAmt")) <> 0, Val(Row.Item("SalesAmt")), "")
                    .Cells(rowcout, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    ' Amount without tax is SalesAmt less total VAT and CST; for example, 1180 −
                    ' 180 − 0 gives 1000, and a zero result stays blank.
                    .Cells(rowcout, 13).Value = IIf(Val(Row.Item("SalesAmt")) - Val(Row.Item("Total_VatAmount")) - Val(Row.Item("CST_Amount")) <> 0, Val(Row.Item("SalesAmt")) - Val(Row.Item("Total_VatAmount")) - Val(Row.Item("CST_Amount")), "")
                    .Cells(rowcout, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    .Cells(rowcout, 14).Value = IIf(Val(Row.Item("Cancel_Amount")) <> 0, Val(Row.Item("Cancel_Amount")), "")
                    .Cells(rowcout, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                    Application.DoEvents()
                Next

                ' The totals row sits right after the last data row. For 10 bills, rows 6 to 15
                ' hold data and row 16 holds =SUM(D5:D15); the row-5 heading text is ignored by
                ' SUM.
                .Cells(rowcout + 1, 4).Formula = "=SUM(D5:D" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 5).Formula = "=SUM(E5:E" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Only columns F and H, the computed VAT values, are rounded to two decimals in
                ' the totals.
                .Cells(rowcout + 1, 6).Formula = "=round(SUM(F5:F" + rowcout.ToString + "),2)"
                .Cells(rowcout + 1, 6).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 7).Formula = "=SUM(G5:G" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 7).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 8).Formula = "=round(SUM(H5:H" + rowcout.ToString + "),2)"
                .Cells(rowcout + 1, 8).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 9).Formula = "=SUM(I5:I" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 9).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 10).Formula = "=SUM(J5:J" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 10).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 11).Formula = "=SUM(K5:K" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 11).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 12).Formula = "=SUM(L5:L" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 12).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 13).Formula = "=SUM(M5:M" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 13).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                .Cells(rowcout + 1, 14).Formula = "=SUM(N5:N" + rowcout.ToString + ")"
                .Cells(rowcout + 1, 14).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))

                ' Font size and bold apply to the totals row only.
                .Range("A" + (rowcout + 1).ToString + ":N" + (rowcout + 1).ToString + "").Font.Size = 10
                .Range("A" + (rowcout + 1).ToString + ":N" + (rowcout + 1).ToString + "").Font.Bold = True

            End With

            Me.Cursor = Cursors.Default

            Dim ss As String = ""
            Dim sfd As New SaveFileDialog
            sfd.ShowDialog()
            Dim CreateFolder As Boolean = True
            If sfd.FileName <> "" Then
                ' "Excel.XLS" is appended to the chosen name; for example, "Register" becomes
                ' "RegisterExcel.XLS".
                ss = sfd.FileName + Trim("Excel") + ".XLS"
                Try
                    ExcelSheet.SaveAs(ss)
                    ExcelApp.Quit()
                    releaseObject(ExcelApp)
                    releaseObject(ExcelSheet)
                    ' Opens the saved file with whatever program the system associates with its
                    ' extension.
                    Process.Start(ss)
                Catch ex As Exception
                End Try
            Else
                releaseObject(ExcelApp)
                releaseObject(ExcelSheet)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
            GoTo EndHere
        End Try
EndHere:

        Exit Function

    End Function

    ''' <summary>
    ''' Releases a COM wrapper with ReleaseComObject. Failures are ignored, and GC.Collect in
    ''' Finally runs whether or not the release succeeded.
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

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel reuses Init, so the company returns to the global default and the customer and
        ' dates are cleared.
        Call Init()
    End Sub

    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        ' Clicking the label builds an F2 key event and reuses the KeyDown path, so it opens the
        ' same search as pressing F2.
        Dim kea As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, kea)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyDown
        ' F2 and Enter both open the customer search.
        If (e.KeyCode = Windows.Forms.Keys.F2) Or (e.KeyCode = Windows.Forms.Keys.Enter) Then
            Call Customer_Help()
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyUp
        ' Clearing the text also clears Tag, so Val(Tag) becomes 0 and the customer filter is
        ' dropped.
        If Len(txtCustomer.Text) = 0 Then
            txtCustomer.Text = ""
            txtCustomer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Sets how the two pickers behave for each date type; index 0 leaves both editable for a free
    ''' range.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            ' For "On", the From date takes the To date and To is locked.
            DateTimePickerFromDate.Value = DateTimePickerToDate.Value
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' The from date is set to the first day of the current month, whatever the culture.
            DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            ' The From date is set by parsing text. Day and month are both 01, so either day-month
            ' order gives the first of January of the current year.
            DateTimePickerFromDate.Text = "01/01" & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        ' Builds an F2 event to reuse the company box's KeyDown search.
        Dim kea As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, kea)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If (e.KeyCode = Windows.Forms.Keys.F2) Or (e.KeyCode = Windows.Forms.Keys.Enter) Then
            Call Company_Help()
        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Trim makes a box holding only spaces count as empty, which clears the company id too.
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    Private Sub txtInvoiceNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInvoiceNo.KeyDown
        ' F2 and Enter open the sales bill search.
        If (e.KeyCode = Windows.Forms.Keys.F2) Or (e.KeyCode = Windows.Forms.Keys.Enter) Then
            Call SalesBill_Help()
        End If
    End Sub

    Private Sub txtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs) Handles txtInvoiceNo.KeyUp
        ' An emptied invoice box clears its Tag, so the single-bill filter is dropped.
        If Len(txtInvoiceNo.Text) = 0 Then
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Tag = ""
        End If
    End Sub

    Private Sub LblInvNo_Click(sender As Object, e As EventArgs) Handles LblInvNo.Click
        ' The label click reuses the F2 search path of the invoice box.
        Dim kea As New KeyEventArgs(Keys.F2)
        txtInvoiceNo_KeyDown(sender, kea)
    End Sub
    ''' <summary>
    ''' Opens the sales bill search. A chosen bill sets both the invoice fields and the customer
    ''' fields, so later conditions filter on that bill and its customer together.
    ''' </summary>
    Private Sub SalesBill_Help()
        Dim SqlStr As String
        Dim ClsSearch As clsGblSearch
        Dim PurRe As clsGblSearch.ELMEVEX_SalesBillType

        SqlStr = ""

        ClsSearch = New clsGblSearch
        PurRe = New clsGblSearch.ELMEVEX_SalesBillType
        Try
            ' Bills are limited to the chosen company, and to the chosen customer when one is set.
            SqlStr = " And SBH.Company_Id = " & Val(txtCompany.Tag)
            If Val(txtCustomer.Tag) > 0 Then SqlStr = SqlStr & " And SBH.Customer_Id = " & Val(txtCustomer.Tag)
            ' Only bills of type 'R' in the current fiscal year are offered.
            SqlStr = SqlStr & " And SBH.Type= 'R'"
            SqlStr = SqlStr & " And SBH.Fiscal_Year= '" & gblFiscalYear & "'"
            PurRe = ClsSearch.ELMEVEX_SalesBillHelp(Trim(txtInvoiceNo.Text), SqlStr, True)

            If PurRe.Ret Then
                txtInvoiceNo.Text = Trim(PurRe.Sales_Bill_No)
                txtInvoiceNo.Tag = Val(PurRe.Sales_Bill_Id)
                ' The customer is overwritten from the bill, replacing any customer chosen
                ' earlier.
                txtCustomer.Text = Trim(PurRe.Customer_Name)
                txtCustomer.Tag = Val(PurRe.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtInvoiceNo_TextChanged(sender As Object, e As EventArgs) Handles txtInvoiceNo.TextChanged

    End Sub
End Class
End Namespace
