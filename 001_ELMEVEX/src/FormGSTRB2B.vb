' A Windows Forms screen that turns a chosen company, customer, sales bill and date range into a
' SQL where-clause tail for the sales bills of customers that have a GST number. ButtonShowReport
' sends that tail to USP_GSTR1_Report and, depending on chkExcel, either shows the result in an
' RDLC viewer or writes it into an Excel workbook through Interop. Both routes work out recipient
' and invoice counts and a net-amount total on the client. The lookups store the picked ids in
' each text box's Tag, and the filters read those Tags through Val, so an empty Tag drops the
' customer or invoice condition. A separate sales-register export uses the TAX1 and TAX2 rates
' that Get_Tax_Master loads, and it shares companyAddress with the Activated handler.
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Drawing.Graphics
Imports System.Drawing.Bitmap

Namespace ELMEVEX
Public Class FormGSTRB2B
    Public DbParameter As SqlParameter
    ''' <summary>
    ''' Holds the last where-clause tail built by Condition. ClearText empties it, and Condition
    ''' rebuilds it from scratch on each call, so between calls it only reflects the last report
    ''' name asked for.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Company address line. The Activated handler sets it from gblCompDet, and
    ''' ExcelSalesRegisterPrint replaces it with the header procedure's address before writing it to
    ''' row 2 of that sheet.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' The first and second active tax percentages for gblFiscalYear, in ascending order.
    ''' Get_Tax_Master is the only method in this class that assigns them. ExcelSalesRegisterPrint
    ''' uses them both as procedure parameters and in its column headings, so they stay 0 there
    ''' until Get_Tax_Master has run.
    ''' </summary>
    Dim TAX1 As Decimal
    Dim TAX2 As Decimal
    ''' <summary>
    ''' Brings the form to its starting state. ClearText resets the filters, then the company box is
    ''' refilled from gblCompDet so a company is preselected. Runs on Load and again from
    ''' ButtonCancel.
    ''' </summary>
    Private Sub Init()

        '*** Clear controls
        ClearText()

        '*** Disable some controls
        Enable_Disable_Controls(False)

        txtCustomer.Focus()

        txtCompany.Text = Trim(gblCompDet.Company)
        ' The Tag holds the company id that the report filters and the lookups read with Val. The
        ' Text is only tested for emptiness in ButtonShowReport.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Resets every filter input. The Tags are set to empty strings, which Val reads as 0, so the
    ''' customer and invoice conditions drop out of the filters. Setting SelectedIndex to 0 also
    ''' raises ComboBoxDateType_SelectedIndexChanged when the index actually changes, and that
    ''' handler re-enables both date pickers.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        txtInvoiceNo.Text = ""
        txtInvoiceNo.Tag = ""
        txtCustomer.Text = ""
        txtCustomer.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        chkExcel.Visible = True
        ' Date filtering is on by default. With this box unchecked, the report filters add no date
        ' condition at all.
        ChkFromDate.Checked = True

    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub
    ''' <summary>
    ''' Opens the customer lookup, seeded with the typed text, and copies the pick into txtCustomer:
    ''' the name goes into Text and the id into Tag. If the lookup returns Ret False, the box keeps
    ''' its content. Errors are shown as a warning and also leave the box as it was.
    ''' </summary>
    Private Sub Customer_Help()
        'Declaration 
        Dim StrSearch As String = ""
        Dim CustObj As New clsGblSearch
        Dim Cust As New clsGblSearch.ELMEVEX_CustomerType
        Cust = Nothing

        '*** Customer Help 
        StrSearch = StrSearch & " and tc.Active = 'Y'"
        ' Limits the lookup to the company in txtCompany.Tag. Each piece starts with " and ", the
        ' same tail form the report filters use. With an empty Tag, Val yields 0 and the piece
        ' reads Company_Id = 0.
        StrSearch = StrSearch & " and (Company_Id =" & Val(txtCompany.Tag) & ")"
        Try
            Cust = CustObj.ELMEVEX_CustomerHelp(Trim(txtCustomer.Text), StrSearch, "")
            If Cust.Ret = True Then
                txtCustomer.Text = Trim(Cust.Customer_Name)
                txtCustomer.Tag = Val(Cust.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Company lookup among active companies, seeded with the typed name. A pick changes
    ''' txtCompany.Tag, which every later filter and lookup reads, including the customer and bill
    ''' lookups.
    ''' </summary>
    Private Sub Company_Help()
        'Declaration 
        Dim StrSearch As String = ""
        Dim CompanyObj As New clsGblSearch
        Dim CompTy As New clsGblSearch.ELMEVEX_CompanyType

        Try

            '*** Company Help 
            StrSearch = StrSearch & " and Active = 'Y'"
            CompTy = CompanyObj.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), StrSearch)
            If CompTy.Ret = True Then
                txtCompany.Text = Trim(CompTy.Company_Name)
                txtCompany.Tag = Val(CompTy.Company_Id)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the active tax percentages for gblFiscalYear in ascending order. With one row, TAX1
    ''' gets it and TAX2 stays 0. With two rows, such as 5 and 12, TAX1 becomes 5 and TAX2 becomes
    ''' 12. With more than two rows no Case matches, so both keep the 0 set below. A missing or
    ''' empty result also leaves both at 0.
    ''' </summary>
    Private Sub Get_Tax_Master()

        Dim DsTemp As New DataSet
        Dim objmyQuery As New WovenServ.WovenService
        Dim xml As String
        Dim sSql As String

        Dim VatPer As String = "0.00"
        ' Resets the rates first, so an early Exit Sub or a caught error leaves zero rates rather
        ' than the rates from an earlier call.
        TAX1 = 0
        TAX2 = 0

        Try

            sSql = " select Tax_Percentage from ELMEVEX_TAX_MST Where Active='Y' and Fiscal_Year = '" & Trim(gblFiscalYear) & "' order by Tax_Percentage "
            xml = objmyQuery.ExecuteQuery(Trim(sSql)).OuterXml
            DsTemp = GetDataSet(xml, "")

            If DsTemp Is Nothing Then
                Exit Sub
            ElseIf DsTemp.Tables.Count = 0 Then
                Exit Sub
            ElseIf DsTemp.Tables(0).Rows.Count = 0 Then
                Exit Sub
            Else

                If DsTemp IsNot Nothing AndAlso DsTemp.Tables.Count > 0 AndAlso DsTemp.Tables(0).Rows.Count > 0 Then
                    Select Case Val(DsTemp.Tables(0).Rows.Count)
                        Case 1
                            ' Format rounds the value to two decimals and returns text, which is
                            ' then converted back into the Decimal field. For example, 18 becomes
                            ' "18.00" and then the Decimal 18.00.
                            TAX1 = Format(Val(DsTemp.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                            TAX2 = 0

                        Case 2
                            TAX1 = Format(Val(DsTemp.Tables(0).Rows(0)("Tax_Percentage")), "#0.00")
                            TAX2 = Format(Val(DsTemp.Tables(0).Rows(1)("Tax_Percentage")), "#0.00")

                    End Select

                Else
                    TAX1 = Val(0)
                    TAX2 = Val(0)

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the where-clause tail for a log table, for the report names ALL, FAILED and
    ''' SUCCESSFUL; for SalesRegister, the sales bills (SBH) by customer, bill and dates as
    ''' GSTR1_Report picks them. Any other name matches no case and returns an empty string. The
    ''' class field StrCond is overwritten either way.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String

        '*** Clear the string
        StrCond = ""

        '*** Select Condition
        Select Case RptName

            ' Log-table filters. CustomerId is added only when a customer is chosen. Date type 1
            ' matches a single day on the From date; every other date type uses a From to To
            ' range.
            Case "ALL"

                '*** Add E-Mail Condition
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                End If
                If ComboBoxDateType.SelectedIndex = 1 Then
                    ' SQL Server style 112 turns LogbyDate into yyyymmdd text, so the comparison
                    ' is on the calendar day only and ignores the time.
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else

                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and " & "'" & DtToYMD(DateTimePickerToDate.Value) & "'"

                End If

            Case "FAILED"

                '*** Add E-Mail Condition
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                End If
                ' FAILED keeps every row whose Status differs from the exact text SUCCESSFUL tests
                ' for. Under SQL comparison rules, a NULL Status falls in neither case.
                StrCond = StrCond + " and Status <> 'Mail Sent Sucessfully'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else

                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and " & "'" & DtToYMD(DateTimePickerToDate.Value) & "'"

                End If


            Case "SUCCESSFUL"

                '*** Add E-Mail Condition
                If Val(txtCustomer.Tag) <> 0 Then
                    StrCond = " and CustomerId = " & Val(txtCustomer.Tag)
                End If
                StrCond = StrCond + " and Status = 'Mail Sent Sucessfully'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else

                    StrCond = StrCond & " and  convert(varchar,LogbyDate,112)  between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and " & "'" & DtToYMD(DateTimePickerToDate.Value) & "'"

                End If

            Case "SalesRegister"
                If Val(txtCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(txtCustomer.Tag)
                If Val(txtInvoiceNo.Tag) <> 0 Then StrCond = StrCond & " and SBH.Sales_Bill_Id = " & Val(txtInvoiceNo.Tag)
                ' With date type 1, both ends of Between are the From date, so only that one day
                ' is kept. Otherwise the range runs from the From date to the To date, both ends
                ' inclusive.
                If ChkFromDate.Checked = True Then StrCond = StrCond & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"

        End Select
        Return (StrCond)

    End Function
    ''' <summary>
    ''' Builds the bill filter and runs USP_GSTR1_Report once. It then counts distinct recipients
    ''' and bills and sums net amounts on the client, and opens GSTR1_Summary.rdlc in a viewer with
    ''' those totals as parameters and the untouched result table as data. Any failure shows its
    ''' message, and no viewer opens.
    ''' </summary>
    Private Function GSTR1_Report()

        Dim sSql As String = ""
        Dim xml As String
        Dim doc As New XmlDocument

        Dim objmyQuery As New WovenServ.WovenService
        Dim Param As WovenServ.SqlParameter()
        Dim Param0 As WovenServ.SqlParameter = New WovenServ.SqlParameter
        Dim Param1 As WovenServ.SqlParameter = New WovenServ.SqlParameter
        Dim Param2 As WovenServ.SqlParameter = New WovenServ.SqlParameter
        Dim Param3 As WovenServ.SqlParameter = New WovenServ.SqlParameter

        Dim dsSales As New System.Data.DataSet
        Dim ds As New System.Data.DataSet
        Dim Dsmain As New System.Data.DataSet




        Try


            sSql = ""

            ' The company comes from the company box, as in the customer lookup.
            sSql = sSql & " and SBH.Company_Id =" & Val(txtCompany.Tag).ToString & " and isnull(C.GSTNo,'') <> ''"
            ' Optional narrowing. A zero or empty Tag, as after clearing the box, adds nothing.
            If Val(txtCustomer.Tag) <> 0 Then
                sSql = sSql & " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString
            End If

            If Val(txtInvoiceNo.Tag) <> 0 Then
                sSql = sSql & " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
            End If


            ' Between compares style-112 text. With date type 1, both ends are the From date,
            ' which gives a one-day report.
            If ChkFromDate.Checked = True Then
                sSql = sSql & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"

            End If


            '*** Call the USP_GSTR1_Report
            Param0.ParameterName = "@Strcon"
            ' The whole filter text, each part beginning with " and ", is the procedure's only
            ' parameter.
            Param0.DbType = WovenServ.DbType.String
            Param0.Value = sSql

            Param = {Param0}
            ' Lets the form repaint before the blocking service call.
            Application.DoEvents()
            xml = objmyQuery.FillDatasetFromProcedure("USP_GSTR1_Report", Param).OuterXml

            ' The counting loops below remove rows from dsSales and ds as they count. Dsmain is
            ' what the report receives, so it must not be touched by those loops.
            dsSales = GetDataSet(xml, "")
            ds = GetDataSet(xml, "")
            Dsmain = GetDataSet(xml, "")
            Application.DoEvents()
            ' A null result, no tables and no rows all end the same way, before any counting is
            ' done.
            If dsSales Is Nothing Then

                MsgBox("Records Not Found")
                Exit Function

            ElseIf dsSales.Tables.Count = 0 Then

                MsgBox("Records Not Found")
                Exit Function

            ElseIf dsSales.Tables(0).Rows.Count = 0 Then

                MsgBox("Records Not Found")
                Exit Function

            End If


            Dim streamVar As String = ""
            Dim TotalInv As Long = 0
            Dim TotalamtIgst As Double = 0
            Dim TotalCustomer As Long = 0
            Dim TotalCess As Long = 0

            ' Any error while counting is shown by the Catch below, and the report is not opened
            ' with partial totals.
            Try


                If dsSales.Tables(0).Rows.Count <> 0 Then
                    ' Counts distinct Customer_Name values. Each pass takes the name in the
                    ' table's first row, removes every row with that name and counts one. For
                    ' example, rows A, A, B give two passes: the first removes both A rows, the
                    ' second removes B, so TotalCustomer is 2.
                    For row As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        ' Doubling single quotes keeps a name that contains an apostrophe a valid
                        ' string literal in the Select filter.
                        Dim row1() As DataRow = ds.Tables(0).Select("Customer_Name='" + ds.Tables(0).Rows(0)("Customer_Name").ToString().Replace("'", "''") + "'")

                        If row1.Length <> 0 Then
                            TotalCustomer = TotalCustomer + 1
                            For i As Integer = 0 To row1.Length - 1
                                ds.Tables(0).Rows.Remove(row1(i))
                            Next
                        End If
                        ' Stops once every row has been consumed. The For bound was fixed at the
                        ' starting row count. That count is enough, because each pass removes at
                        ' least the row it read.
                        If ds.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If


                If dsSales.Tables(0).Rows.Count <> 0 Then
                    For row As Integer = 0 To dsSales.Tables(0).Rows.Count - 1
                        ' Same consume-and-count scheme, keyed on Sales_Bill_Id, so TotalInv is
                        ' the number of distinct bills.
                        Dim row1() As DataRow = dsSales.Tables(0).Select("Sales_Bill_Id='" + dsSales.Tables(0).Rows(0)("Sales_Bill_Id").ToString() + "'")

                        If row1.Length <> 0 Then
                            TotalInv = TotalInv + 1
                            ' Only the first matching row's Net_Amount is added for each bill. For
                            ' example, three rows of one bill, each holding 1180, add 1180 to the
                            ' total, not 3540.
                            TotalamtIgst += row1(0)("Net_Amount")

                            For i As Integer = 0 To row1.Length - 1
                                dsSales.Tables(0).Rows.Remove(row1(i))
                            Next
                        End If
                        If dsSales.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next

                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
            Dim frm As New frmRDLCReportViewer()
            ' The report definition is loaded from an RDLC folder beside the executable.
            Dim X As String = System.Windows.Forms.Application.StartupPath & "\RDLC\" & "GSTR1_Summary.rdlc"

            frm.ReportViewer1.LocalReport.ReportPath = X

            '*** Report Parameter
            Dim NoofInvParam As New Microsoft.Reporting.WinForms.ReportParameter
            NoofInvParam.Name = "NoofInv"
            ' The names NoofInv, TotalAmt, NoofCus and CessAmt must match parameters declared in
            ' the report file. Otherwise SetParameters throws, and the outer Catch shows the
            ' message.
            NoofInvParam.Values.Add(TotalInv)

            '*** Report Parameter
            Dim TotalamtParam As New Microsoft.Reporting.WinForms.ReportParameter
            TotalamtParam.Name = "TotalAmt"
            TotalamtParam.Values.Add(TotalamtIgst)

            '*** Report Parameter
            Dim NoofCusParam As New Microsoft.Reporting.WinForms.ReportParameter
            NoofCusParam.Name = "NoofCus"
            NoofCusParam.Values.Add(TotalCustomer)

            '*** Report Parameter
            Dim CESSParam As New Microsoft.Reporting.WinForms.ReportParameter
            CESSParam.Name = "CessAmt"
            CESSParam.Values.Add(TotalCess)

            Dim reportParameterCollection As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            reportParameterCollection.Add(NoofInvParam)
            reportParameterCollection.Add(TotalamtParam)
            reportParameterCollection.Add(NoofCusParam)
            reportParameterCollection.Add(CESSParam)

            '*** Report Data Source
            frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("GSTR1_DS_USP_GSTR1_Report", Dsmain.Tables(0)))

            frm.ReportViewer1.LocalReport.SetParameters(reportParameterCollection)
            frm.ShowInTaskbar = True
            frm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            frm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            frm.ReportViewer1.ZoomPercent = 100

            ' RefreshReport renders with the data source and parameters set above, so it has to
            ' come after both. Show is modeless, so this form stays usable while the viewer is
            ' open.
            frm.ReportViewer1.RefreshReport()
            frm.Show()


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try


    End Function

    ''' <summary>
    ''' Runs the same query and counting as GSTR1_Report but writes the result into a new Excel
    ''' workbook. The sheet gets a title row, an empty row, summary headings and values in rows 3
    ''' and 4, column headings in row 5, and one line per result row from row 6. The user then picks
    ''' a file to save. On every exit path the wait cursor is reset, and once Excel has been started
    ''' it is quit.
    ''' </summary>
    Private Function Excel_GSTR1_Report()

        Application.DoEvents()
        ' The wait cursor is on from here. Each early exit below sets it back to Default before
        ' returning.
        Me.Cursor = Cursors.WaitCursor


        Dim sSql As String = ""
        Dim xml As String
        Dim doc As New XmlDocument

        Dim objmyQuery As New WovenServ.WovenService
        Dim Param As WovenServ.SqlParameter()
        Dim Param0 As WovenServ.SqlParameter = New WovenServ.SqlParameter
        Dim Param1 As WovenServ.SqlParameter = New WovenServ.SqlParameter
        Dim Param2 As WovenServ.SqlParameter = New WovenServ.SqlParameter
        Dim Param3 As WovenServ.SqlParameter = New WovenServ.SqlParameter

        Dim dsSales As New System.Data.DataSet
        Dim ds As New System.Data.DataSet
        Dim Dsmain As New System.Data.DataSet
        ' Declared before the Try so the outer Catch can quit a started Excel instance. It is
        ' still Nothing there if the failure came before Excel was started.
        Dim excelApp As Excel.Application = Nothing

        Try


            sSql = ""

            sSql = sSql & " and SBH.Company_Id =" & Val(txtCompany.Tag).ToString & " and isnull(C.GSTNo,'') <> ''"
            If Val(txtCustomer.Tag) <> 0 Then
                sSql = sSql & " and SBH.Customer_Id=" & Val(txtCustomer.Tag).ToString
            End If

            If Val(txtInvoiceNo.Tag) <> 0 Then
                sSql = sSql & " and SBH.Sales_Bill_Id=" & Val(txtInvoiceNo.Tag).ToString
            End If


            If ChkFromDate.Checked = True Then
                ' As in GSTR1_Report, the style-112 conversion drops the time, so bills dated at
                ' any time on the To date still fall inside the range.
                sSql = sSql & " and convert(varchar(10),SBH.Sales_Bill_Date,112) Between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)) & "'"

            End If


            '*** Call the USP_GSTR1_Report
            Param0.ParameterName = "@Strcon"
            Param0.DbType = WovenServ.DbType.String
            Param0.Value = sSql

            Param = {Param0}
            Application.DoEvents()
            xml = objmyQuery.FillDatasetFromProcedure("USP_GSTR1_Report", Param).OuterXml

            dsSales = GetDataSet(xml, "")
            ds = GetDataSet(xml, "")
            Dsmain = GetDataSet(xml, "")
            Application.DoEvents()
            If dsSales Is Nothing Then

                Me.Cursor = Cursors.Default
                MsgBox("Records Not Found")
                Exit Function

            ElseIf dsSales.Tables.Count = 0 Then

                Me.Cursor = Cursors.Default
                MsgBox("Records Not Found")
                Exit Function

            ElseIf dsSales.Tables(0).Rows.Count = 0 Then

                Me.Cursor = Cursors.Default
                MsgBox("Records Not Found")
                Exit Function

            End If
            Dim streamVar As String = ""
            Dim TotalInv As Long = 0
            Dim TotalamtIgst As Double = 0
            Dim TotalCustomer As Long = 0
            Dim TotalCess As Long = 0
            Try


                ' Same distinct-customer and per-bill counting as GSTR1_Report, where the worked
                ' example is given.
                If dsSales.Tables(0).Rows.Count <> 0 Then
                    For row As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        Dim row1() As DataRow = ds.Tables(0).Select("Customer_Name='" + ds.Tables(0).Rows(0)("Customer_Name").ToString().Replace("'", "''") + "'")

                        If row1.Length <> 0 Then
                            TotalCustomer = TotalCustomer + 1
                            For i As Integer = 0 To row1.Length - 1
                                ds.Tables(0).Rows.Remove(row1(i))
                            Next
                        End If
                        If ds.Tables(0).Rows.Count = 0 Then
                            Exit For
                        End If
                    Next
                End If


                If dsSales.Tables(0).Rows.Count <> 0 Then
                    For row As Integer = 0 To dsSales.Tables(0).Rows.Count - 1
                        Dim row1() As DataRow = dsSales.Tables(0).Select("Sales_Bill_Id='" + dsSales.Tables(0).Rows(0)("Sales_Bill_Id").ToString() + "'")

                        If row1.Length <> 0 Then
                            TotalInv = TotalInv + 1
                            TotalamtIgst += row1(0)("Net_Amount")

                            For i As Integer = 0 To row1.Length - 1
                                dsSales.Tables(0).Rows.Remove(row1(i))
                            Next
                        End If
                        If dsSales.Tables(0).Rows.Count = 0 Then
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

            ' Starts a separate Excel instance through Interop. Quit is called once the workbook
            ' is saved or discarded.
            excelApp = New Excel.ApplicationClass()

            Dim excelSheet1 As Excel.Worksheet

            ' Adds a workbook and a new sheet to it. All writing below goes to that one sheet.
            excelSheet1 = excelApp.Workbooks.Add.Worksheets.Add

            With excelSheet1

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
                .Cells(1, 1).Value = Trim("Summary for GSTR 1")
                ' The title is merged across columns A to I, the nine columns of the bill lines.
                .Range("A1:I1").Merge()
                .Cells(1, 9).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter

                .Range("A1:I1").BorderAround(, , , RGB(156, 156, 156))

                .Range("A1:I1").Font.Size = 11
                .Range("A1:I1").Font.Bold = True
                .Range("A1:I1").Font.Name = "Times New Roman"

                .Range("A2:I2").Merge()
                .Range("A2:I2").BorderAround(, , , RGB(156, 156, 156))

                .Range("A3:I3").Font.Size = 9
                .Range("A3:I3").Font.Bold = True
                .Range("A3:I3").Font.Name = "Times New Roman"

                ' Row 3 holds summary headings above the cells that row 4 fills: recipients in A,
                ' invoices in C, invoice value in E, taxable value in H and cess in I.
                .Cells(3, 1).Value = "No. of Receipients"
                .Cells(3, 1).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 2).Value = " "
                .Cells(3, 2).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 3).Value = "No.of Invoices"
                .Cells(3, 3).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 4).Value = " "
                .Cells(3, 4).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 5).Value = "Total Invoice Value"
                .Cells(3, 5).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 6).Value = " "
                .Cells(3, 6).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 7).Value = " "
                .Cells(3, 7).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 8).Value = "Total Taxable Value"
                .Cells(3, 8).BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 9).Value = "Total Cess"
                .Cells(3, 9).BorderAround(, , , RGB(156, 156, 156))

                .Range("A4:I4").Font.Size = 9
                .Range("A4:I4").Font.Bold = False
                .Range("A4:I4").Font.Name = "Times New Roman"

                ' Values from the counting loops. H4 is written after the bill lines, because only
                ' then is the last row known.
                .Cells(4, 1).Value = TotalCustomer
                .Cells(4, 1).BorderAround(, , , RGB(156, 156, 156))

                .Cells(4, 3).Value = TotalInv
                .Cells(4, 3).BorderAround(, , , RGB(156, 156, 156))

                .Cells(4, 5).Value = TotalamtIgst
                .Cells(4, 5).BorderAround(, , , RGB(156, 156, 156))
                .Cells(4, 5).NumberFormat = "#,##0.00"

                .Cells(4, 9).Value = "0"
                .Cells(4, 9).BorderAround(, , , RGB(156, 156, 156))
                .Cells(4, 9).NumberFormat = "#,##0.00"

                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True
                .Range("A5:I5").Font.Name = "Times New Roman"

                ' The row 5 headings follow the order of the result columns written in the loop
                ' below.
                .Cells(5, 1).Value = "GSTIN/UIN of Recipient"
                .Cells(5, 1).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 2).Value = "Receiver Name"
                .Cells(5, 2).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 3).Value = "Invoice Number"
                .Cells(5, 3).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 4).Value = "Invoice Date"
                .Cells(5, 4).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 5).Value = "Invoice Value"
                .Cells(5, 5).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 6).Value = "Place of Supply"
                .Cells(5, 6).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 7).Value = "Rate"
                .Cells(5, 7).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 8).Value = "Taxable Value"
                .Cells(5, 8).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 9).Value = "Cess Amount"
                .Cells(5, 9).BorderAround(, , , RGB(156, 156, 156))

                .Range("A5:I5").WrapText = True
                .Range("A5:I5").Font.Size = 9
                .Range("A5:I5").Font.Bold = True

                .Range("A5:I5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:I5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
                .Range("A5:I5").BorderAround(, , , RGB(156, 156, 156))

                ' K starts on the heading row and is raised before each write. The first bill line
                ' therefore lands on row 6, and K ends on the last written row.
                Dim K As Integer = 5
                For Each dtrow As DataRow In Dsmain.Tables(0).Rows
                    K += 1

                    Application.DoEvents()

                    .Range("A" + K.ToString() + ":I" + K.ToString()).Font.Size = 9
                    .Range("A" + K.ToString() + ":I" + K.ToString()).Font.Bold = False
                    .Range("A" + K.ToString() + ":I" + K.ToString()).Font.Name = "Times New Roman"


                    ' GSTNo, Customer_Name, Sales_Bill_No, Sales_Bill_Date, Net_Amount,
                    ' PlaceofSupply, Rate, TaxableValue and CessAmount must all exist in the
                    ' procedure's first table. Otherwise the row read throws, and the outer Catch
                    ' quits Excel.
                    .Cells(K, 1).Value = dtrow("GSTNo")
                    .Cells(K, 1).BorderAround(, , , RGB(156, 156, 156))

                    .Cells(K, 2).Value = dtrow("Customer_Name")
                    .Cells(K, 2).BorderAround(, , , RGB(156, 156, 156))

                    .Cells(K, 3).Value = dtrow("Sales_Bill_No")
                    .Cells(K, 3).BorderAround(, , , RGB(156, 156, 156))

                    .Cells(K, 4).Value = dtrow("Sales_Bill_Date")
                    .Cells(K, 4).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 4).NumberFormat = "dd-MMM-yy"

                    .Cells(K, 5).Value = dtrow("Net_Amount")
                    .Cells(K, 5).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 5).NumberFormat = "#,##0.00"

                    .Cells(K, 6).Value = dtrow("PlaceofSupply")
                    .Cells(K, 6).BorderAround(, , , RGB(156, 156, 156))

                    .Cells(K, 7).Value = dtrow("Rate")
                    .Cells(K, 7).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 7).NumberFormat = "#,##0.00"

                    .Cells(K, 8).Value = dtrow("TaxableValue")
                    .Cells(K, 8).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 8).NumberFormat = "#,##0.00"

                    .Cells(K, 9).Value = dtrow("CessAmount")
                    .Cells(K, 9).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 9).NumberFormat = "#,##0.00"
                    Application.DoEvents()

                Next

                ' The taxable total is a live formula over the bill lines. For example, three
                ' lines leave K at 8, giving =SUM(H6:H8).
                .Cells(4, 8).Formula = "=SUM(H6:H" + K.ToString() + ")"
                .Cells(4, 8).BorderAround(, , , RGB(156, 156, 156))

            End With

            Me.Cursor = Cursors.Default

            Dim exlinvSaveFile As String = ""

            Dim sfdFileSaver As New SaveFileDialog

            ' A new dialog starts with an empty FileName and keeps it on Cancel. The empty-name
            ' test below is what tells a cancel apart from a chosen file.
            sfdFileSaver.ShowDialog()

            Dim result As Boolean = True

            If sfdFileSaver.FileName <> "" Then
                ' ".xlsx" is appended to the chosen name unless it already ends with it, e.g. "b2b"
                ' becomes "b2b.xlsx".
                exlinvSaveFile = sfdFileSaver.FileName
                If Not exlinvSaveFile.EndsWith(".xlsx", StringComparison.OrdinalIgnoreCase) Then exlinvSaveFile &= ".xlsx"

                ' A failed save shows its message, and Excel is still closed.
                Try
                    excelSheet1.SaveAs(exlinvSaveFile)
                    ' Quit comes before the references are released. releaseObject only drops this
                    ' process's hold on the COM objects.
                    excelApp.Quit()
                    releaseObject(excelApp)
                    releaseObject(excelSheet1)

                Catch ex As Exception
                    MsgBox(ex.Message)
                    ' With DisplayAlerts off, Excel quits without asking to save the workbook.
                    excelApp.DisplayAlerts = False
                    excelApp.Quit()
                    releaseObject(excelApp)
                    releaseObject(excelSheet1)
                End Try

            Else
                ' Cancel path: the unsaved workbook is discarded, and Excel quits without a
                ' prompt.
                excelApp.DisplayAlerts = False
                excelApp.Quit()
                releaseObject(excelApp)
                releaseObject(excelSheet1)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
            ' Only quits when Excel was started. A failure in the query or counting reaches here
            ' with excelApp still Nothing.
            If excelApp IsNot Nothing Then
                excelApp.DisplayAlerts = False
                excelApp.Quit()
                releaseObject(excelApp)
            End If
        End Try


    End Function

    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilt on every activation, so the address follows gblCompDet while the form stays
        ' open.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs Init once. ButtonCancel runs the same reset later.
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Only the company Text is required here. The id the reports filter on comes from
        ' txtCompany.Tag.
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If

        ' chkExcel chooses the workbook export over the on-screen viewer.
        If chkExcel.Checked = True Then
            Excel_GSTR1_Report()
        Else
            GSTR1_Report()
        End If


    End Sub
    ''' <summary>
    ''' Sales-register workbook. It reads the company name and address from
    ''' USP_COMPANY_Header_RdlcPrint, then the bills matching Condition("SalesRegister") from
    ''' USP_Sales_Register_RdlcReport, passing TAX1, TAX2 and the company id. It writes one line per
    ''' bill under a header block, with a totals row below. If the header query returns no row, it
    ''' stops before the bill query.
    ''' </summary>
    Private Function ExcelSalesRegisterPrint()

        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        Dim sSql As String
        Dim xml As String
        Dim doc As New XmlDocument
        Dim obj As New WovenServ.WovenService
        Dim Param() As WovenServ.SqlParameter
        Dim Ds As New DataSet
        Dim Param0 As New WovenServ.SqlParameter
        Dim Param1 As New WovenServ.SqlParameter
        Dim Param2 As New WovenServ.SqlParameter
        Dim Param3 As New WovenServ.SqlParameter
        Dim Param4 As New WovenServ.SqlParameter
        Dim Param5 As New WovenServ.SqlParameter
        Dim Param6 As New WovenServ.SqlParameter

        Try


            '*** Data from USP_COMPANY_Header_RdlcPrint (Declaration Part)
            Application.DoEvents()

            ' Param1 carries the company id here. It is later renamed and reused as @VatPer1 for
            ' the second procedure. The Param array is rebuilt in between, so the first call sees
            ' only this setting.
            Param1.ParameterName = "@Company_Id"
            Param1.DbType = WovenServ.DbType.Int64
            Param1.Value = Val(txtCompany.Tag)

            '*** Call the USP_COMPANY_Header_RdlcPrint (Execution Part)
            Param = {Param1}
            Application.DoEvents()
            xml = obj.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml

            Application.DoEvents()
            Dim dsUspCoHead As New DataSet
            dsUspCoHead = GetDataSet(xml, "")

            If dsUspCoHead Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf dsUspCoHead.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf dsUspCoHead.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            Else

            End If

            Application.DoEvents()
            ' Overwrites the address set by the Activated handler with the one from the header
            ' result. This value is what row 2 of the sheet shows.
            companyAddress = Trim(dsUspCoHead.Tables(0).Rows(0)("Address1")) & "," & Trim(dsUspCoHead.Tables(0).Rows(0)("Address2")) & "," & Trim(dsUspCoHead.Tables(0).Rows(0)("City")) & " - " & Trim(dsUspCoHead.Tables(0).Rows(0)("Zip_Code"))

            '*** Data from USP_Sales_Register_RdlcReport (Declaration Part)

            Param0.ParameterName = "@Strcond"
            Param0.DbType = WovenServ.DbType.String
            ' Condition also overwrites the StrCond field while building this text.
            Param0.Value = Condition("SalesRegister")

            Param1.ParameterName = "@VatPer1"
            Param1.DbType = WovenServ.DbType.Double
            Param1.Value = TAX1

            Param2.ParameterName = "@VatPer2"
            Param2.DbType = WovenServ.DbType.Double
            Param2.Value = TAX2


            Param3.ParameterName = "@Company_Id"
            Param3.DbType = WovenServ.DbType.String
            Param3.Value = Val(txtCompany.Tag)

            '*** Call the USP_Sales_Register_RdlcReport (Execution Part)
            Application.DoEvents()
            Param = {Param0, Param1, Param2, Param3}
            Application.DoEvents()
            xml = obj.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", Param).OuterXml
            Application.DoEvents()

            Ds = GetDataSet(xml, "")
            Application.DoEvents()

            If Ds Is Nothing Then

                MsgBox("Records Not Found")

                Exit Function

            ElseIf Ds.Tables.Count = 0 Then

                MsgBox("Records Not Found")

                Exit Function

            ElseIf Ds.Tables(0).Rows.Count = 0 Then

                MsgBox("Records Not Found")

                Exit Function

            End If

            Application.DoEvents()

            '*Declaration Part
            Dim Compname As String = ""
            Compname = Trim(dsUspCoHead.Tables(0).Rows(0)("Company_Name"))

            Dim headval As String = ""
            Dim custName As String = ""

            ' With no customer chosen, row 3 stays blank. Otherwise it names the customer shown in
            ' txtCustomer.
            If Val(txtCustomer.Tag) = 0 Then

            Else

                custName = " For the Customer : " & Trim(txtCustomer.Text)

            End If


            Application.DoEvents()


            Application.DoEvents()
            Dim excelApp As Excel.Application = New Excel.ApplicationClass()

            Dim excelSheet1 As Excel.Worksheet

            excelSheet1 = excelApp.Workbooks.Add.Worksheets.Add
            With excelSheet1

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
                .Cells(1, 1).Value = Trim(Compname)
                .Range("A1:N1").Merge()
                .Range("A1:N1").BorderAround(, , , RGB(156, 156, 156))
                .Cells(1, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A1:N1").Font.Size = 11
                .Range("A1:N1").Font.Bold = True
                .Cells(2, 1).Value = Trim(companyAddress)
                .Range("A2:N2").Merge()
                .Cells(2, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A2:N2").Font.Size = 9
                .Range("A2:N2").BorderAround(, , , RGB(156, 156, 156))

                .Cells(3, 1).Value = Trim(custName)
                .Range("A3:N3").Merge()
                .Cells(3, 14).HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A3:N3").BorderAround(, , , RGB(156, 156, 156))

                .Range("A3:N3").Font.Size = 9
                .Range("A3:N3").Font.Bold = True
                .Range("A3:N3").Font.Name = "Arial"

                .Range("A4:N4").Merge()
                .Range("A4:N4").BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 1).Value = "Customer Name"
                .Cells(5, 1).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 2).Value = "Bill No"
                .Cells(5, 2).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 3).Value = "Bill Date"
                .Cells(5, 3).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 4).Value = "Discount"
                .Cells(5, 4).BorderAround(, , , RGB(156, 156, 156))
                ' The headings embed the current TAX1 and TAX2 values, so they show 0 until
                ' Get_Tax_Master has run.
                .Cells(5, 5).Value = "VAT " + TAX1.ToString + "% Amount"
                .Cells(5, 5).BorderAround(, , , RGB(156, 156, 156))

                .Cells(5, 6).Value = "VAT " & TAX1.ToString & "%"
                .Cells(5, 6).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 7).Value = "VAT " + TAX2.ToString + "% Amount"
                .Cells(5, 7).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 8).Value = "VAT " & TAX2.ToString & "%"
                .Cells(5, 8).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 9).Value = "Total Vat"
                .Cells(5, 9).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 10).Value = "Total CST"
                .Cells(5, 10).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 11).Value = "Non Taxable Amount"
                .Cells(5, 11).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 12).Value = "Sales Amount (With Tax)"
                .Cells(5, 12).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 13).Value = "Sales Amount (With out Tax)"
                .Cells(5, 13).BorderAround(, , , RGB(156, 156, 156))
                .Cells(5, 14).Value = "Cancelled"
                .Cells(5, 14).BorderAround(, , , RGB(156, 156, 156))
                .Range("A5:N5").WrapText = True
                .Range("A5:N5").Font.Size = 10
                .Range("A5:N5").Font.Bold = True
                .Range("A5:N5").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
                .Range("A5:N5").VerticalAlignment = Excel.XlVAlign.xlVAlignCenter

                .Range("A5:N5").BorderAround(, , , RGB(156, 156, 156))

                Dim K As Integer = 5
                ' As in the GSTR1 export, K is raised before each write, so bill lines start on
                ' row 6.
                For Each dtrow As DataRow In Ds.Tables(0).Rows
                    K += 1

                    Application.DoEvents()
                    .Cells(K, 1).Value = dtrow("Customer_Name")
                    .Cells(K, 1).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 2).Value = dtrow("Sales_Bill_No")
                    .Cells(K, 2).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 3).NumberFormat = "MM/dd/yyyy"
                    .Cells(K, 3).Value = dtrow("Sales_Bill_Date").ToString
                    .Cells(K, 3).BorderAround(, , , RGB(156, 156, 156))
                    ' Zero amounts are written as empty strings so the cell looks blank. SUM in
                    ' the totals row skips text cells.
                    .Cells(K, 4).Value = IIf(Val(dtrow("Discount_Amount")) = 0, "", Val(dtrow("Discount_Amount")))
                    .Cells(K, 4).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 5).Value = IIf(Val(dtrow("VATAmount1")) = 0, "", Val(dtrow("VATAmount1")))
                    .Cells(K, 5).BorderAround(, , , RGB(156, 156, 156))
                    ' Column F shows the tax on VATAmount1 at TAX1. It is filled only when the
                    ' row's VATPer1 equals TAX1 and the result is not zero. For example,
                    ' VATAmount1 1000 at TAX1 5 gives 50, while a row at another rate gets a
                    ' blank.
                    .Cells(K, 6).Value = (IIf(dtrow("VATPer1") = TAX1, IIf(Val(dtrow("VATAmount1") * Val(TAX1)) / 100 = 0, "", (dtrow("VATAmount1") * TAX1) / 100), ""))
                    .Cells(K, 6).BorderAround(, , , RGB(156, 156, 156))

                    .Cells(K, 7).Value = IIf(Val(dtrow("VATAmount2")) = 0, "", Val(dtrow("VATAmount2")))
                    .Cells(K, 7).BorderAround(, , , RGB(156, 156, 156))
                    ' Same rule for the second rate, using VATAmount2, VATPer2 and TAX2.
                    .Cells(K, 8).Value = (IIf(dtrow("VATPer2") = TAX2, IIf(Val(dtrow("VATAmount2") * Val(TAX2)) / 100 = 0, "", (Val(dtrow("VATAmount2")) * Val(TAX2)) / 100), ""))
                    .Cells(K, 8).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 9).Value = IIf(Val(dtrow("Total_VatAmount")) = 0, "", Val(dtrow("Total_VatAmount")))
                    .Cells(K, 9).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 10).Value = IIf(Val(dtrow("CST_Amount")) = 0, "", Val(dtrow("CST_Amount")))
                    .Cells(K, 10).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 11).Value = IIf(Val(dtrow("NonTaxAmount")) = 0, "", Val(dtrow("NonTaxAmount")))
                    .Cells(K, 11).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 12).Value = (IIf(Val(dtrow("SalesAmt")) = 0, "", Val(dtrow("SalesAmt"))))
                    .Cells(K, 12).BorderAround(, , , RGB(156, 156, 156))
                    ' Sales without tax is SalesAmt less Total_VatAmount and CST_Amount. For
                    ' example, 1180 minus 180 minus 0 gives 1000. A zero result is left blank.
                    .Cells(K, 13).Value = IIf(Val(dtrow("SalesAmt")) - Val(dtrow("Total_VatAmount")) - Val(dtrow("CST_Amount")) = 0, "", Val(dtrow("SalesAmt")) - Val(dtrow("Total_VatAmount")) - Val(dtrow("CST_Amount")))
                    .Cells(K, 13).BorderAround(, , , RGB(156, 156, 156))
                    .Cells(K, 14).Value = IIf(Val(dtrow("Cancel_Amount")) = 0, "", Val(dtrow("Cancel_Amount")))
                    .Cells(K, 14).BorderAround(, , , RGB(156, 156, 156))
                    Application.DoEvents()

                Next
                ' Totals go one row below the last bill line. Each range starts at row 5, the
                ' heading row, whose text SUM ignores. For example, two bills leave K at 7, so the
                ' totals sit on row 8 as =SUM(D5:D7). The totals in columns F and H are rounded to
                ' two places.
                .Cells(K + 1, 4).Formula = "=SUM(D5:D" + K.ToString() + ")"
                .Cells(K + 1, 4).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 5).Formula = "=SUM(E5:E" + K.ToString() + ")"
                .Cells(K + 1, 5).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 6).Formula = "=round(SUM(F5:F" + K.ToString() + "),2)"
                .Cells(K + 1, 6).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 7).Formula = "=SUM(G5:G" + K.ToString() + ")"
                .Cells(K + 1, 7).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 8).Formula = "=round(SUM(H5:H" + K.ToString() + "),2)"
                .Cells(K + 1, 8).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 9).Formula = "=SUM(I5:I" + K.ToString() + ")"
                .Cells(K + 1, 9).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 10).Formula = "=SUM(J5:J" + K.ToString() + ")"
                .Cells(K + 1, 10).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 11).Formula = "=SUM(K5:K" + K.ToString() + ")"
                .Cells(K + 1, 11).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 12).Formula = "=SUM(L5:L" + K.ToString() + ")"
                .Cells(K + 1, 12).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 13).Formula = "=SUM(M5:M" + K.ToString() + ")"
                .Cells(K + 1, 13).BorderAround(, , , RGB(156, 156, 156))
                .Cells(K + 1, 14).Formula = "=SUM(N5:N" + K.ToString() + ")"
                .Cells(K + 1, 14).BorderAround(, , , RGB(156, 156, 156))

                .Range("A" + (K + 1).ToString() + ":N" + (K + 1).ToString() + "").Font.Size = 10
                .Range("A" + (K + 1).ToString() + ":N" + (K + 1).ToString() + "").Font.Bold = True

            End With
            Me.Cursor = Cursors.Default

            Dim exlinvSaveFile As String = ""

            Dim sfdFileSaver As New SaveFileDialog

            sfdFileSaver.ShowDialog()

            Dim result As Boolean = True

            If sfdFileSaver.FileName <> "" Then
                ' "Excel" and ".XLS" are appended to whatever name was chosen. For example,
                ' "sales" becomes "salesExcel.XLS".
                exlinvSaveFile = sfdFileSaver.FileName & Trim("Excel") & ".XLS"
                Try
                    excelSheet1.SaveAs(exlinvSaveFile)
                    excelApp.Quit()
                    releaseObject(excelApp)
                    releaseObject(excelSheet1)

                    ' Opens the saved file with the shell's default program for that extension,
                    ' after this Excel instance has quit.
                    System.Diagnostics.Process.Start(exlinvSaveFile)

                Catch

                End Try


            Else
                releaseObject(excelApp)
                releaseObject(excelSheet1)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Releases this process's reference to a COM object. obj is passed ByVal, so setting it to
    ''' Nothing clears only the local copy, not the caller's variable. GC.Collect runs in Finally
    ''' whether or not the release threw.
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
        Init()
    End Sub

    Private Sub LabelCustomerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomerName.Click
        ' Clicking the label builds an F2 key event, so it opens the same lookup as pressing F2 in
        ' the box.
        Dim pe As New KeyEventArgs(Keys.F2)
        TextBoxCustomer_KeyDown(sender, pe)
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Customer_Help()

        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyUp
        ' Clearing the text also clears the Tag. Val then reads 0, so the customer filter and the
        ' bill-lookup narrowing drop out.
        If Len(txtCustomer.Text) = 0 Then
            txtCustomer.Text = ""
            txtCustomer.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Date types: 0 is a free From–To range; 1 is a single day; 2 runs from the first of this
    ''' month; 3 runs from the start of this year. The report filters only treat index 1 differently
    ''' from the others.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then

            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True

        ElseIf ComboBoxDateType.SelectedIndex = 1 Then

            ' For a single day the reports use only the From date, so it is seeded from To, and To
            ' is locked.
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
            ' Sets the From date through its text, which the picker parses; To stays editable.
            DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True

        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblcompany.Click
        Dim pe As New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, pe)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

            Company_Help()

        End If
    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' A blank or all-space company name clears the Tag, while the customer and invoice boxes
        ' test only for zero length.
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
    End Sub
    Private Sub txtInvoiceNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyDown
        ' F2 or Enter opens the sales-bill lookup.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SalesBill_Help()
        End If
    End Sub

    Private Sub txtInvoiceNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvoiceNo.KeyUp
        If Len(txtInvoiceNo.Text) = 0 Then
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Tag = ""
        End If
    End Sub


    Private Sub LblInvNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblInvNo.Click
        Dim pe As New KeyEventArgs(Keys.F2)
        txtInvoiceNo_KeyDown(sender, pe)
    End Sub
    ''' <summary>
    ''' Sales-bill lookup for the chosen company and gblFiscalYear. It shows bills of Type 'R'
    ''' only, narrowed to the chosen customer when one is set.
    ''' </summary>
    Private Sub SalesBill_Help()
        'Declaration 
        Dim StrSearch As String = ""
        Dim BillObj As New clsGblSearch
        Dim Bill As New clsGblSearch.ELMEVEX_SalesBillType
        Try
            StrSearch = " And SBH.Company_Id = " & Val(txtCompany.Tag)
            ' The customer narrowing applies only for a positive id.
            If Val(txtCustomer.Tag) > 0 Then
                StrSearch = StrSearch & " And SBH.Customer_Id = " & Val(txtCustomer.Tag)
            End If
            StrSearch = StrSearch & " And SBH.Type= '" & "R" & "'"
            StrSearch = StrSearch & " And SBH.Fiscal_Year= '" & gblFiscalYear & "'"
            ' A pick also overwrites the customer box with the bill's customer, so the customer
            ' and invoice filters agree.
            Bill = BillObj.ELMEVEX_SalesBillHelp(Trim(txtInvoiceNo.Text), StrSearch, True)
            If Bill.Ret = True Then
                txtInvoiceNo.Text = Trim(Bill.Sales_Bill_No)
                txtInvoiceNo.Tag = Val(Bill.Sales_Bill_Id)
                txtCustomer.Text = Trim(Bill.Customer_Name)
                txtCustomer.Tag = Val(Bill.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub PanelBody_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelBody.Paint

    End Sub
End Class
End Namespace
