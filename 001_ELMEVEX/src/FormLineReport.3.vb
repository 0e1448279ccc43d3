' Builds three customer reports for the form from stored-procedure results, each fetched through
' WovenService.FillDatasetFromProcedure and read back with GetDataSet from the returned XML.
' PaymentReceiptDetails_Report and CustomerOutstanding_Report share one path. They read the
' company header, store the joined address in the companyAddress field, run a report procedure
' filtered by Condition, and hand the first table with four named parameters to a new
' frmRDLCReportViewer. The payment report also calls RetSalesBillNo_PaymentReceiptDetails_Report
' once per row to fill its SalesBillNo column before display. CustomerStatementAccount does not
' open a viewer: it fills the GrdDtls spread with an opening-balance row and a running balance,
' and writes totals and the closing balance into four text boxes.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms.CrystalReportViewer
Imports System.Web.Mail
Imports ELMEVEX.WovenServ
Imports System.Xml
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
Partial Public Class FormLineReport
    Inherits System.Windows.Forms.Form

    '////// Please Dont Dispose Report Viewer ///////

    Friend WithEvents GrdDtls As AxFPSpreadADO.AxfpSpread
    ''' <summary>
    ''' Gets the closing balance when it is zero or positive; emptied before each statement fill so
    ''' only one closing box shows a value.
    ''' </summary>
    Private WithEvents txtClosingDebit As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Gets the absolute closing balance when it is negative, and is then drawn in red.
    ''' </summary>
    Private WithEvents txtClosingCredit As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sum of the Credit column over all statement rows, excluding the opening balance, formatted
    ''' as #,##0.00.
    ''' </summary>
    Private WithEvents TxttotalCredit As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sum of the Debit column over all statement rows, excluding the opening balance, formatted as
    ''' #,##0.00.
    ''' </summary>
    Private WithEvents TxtTotalDebit As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and no path assigns a result. Callers
    ''' get Nothing whether the report opened or a "Records Not Found" message stopped it.
    ''' </summary>
    Private Function PaymentReceiptDetails_Report()
        Try
            Dim StrContent As String
            Dim xmlDoc As New XmlDocument
            Dim WovenSales As New WovenService
            Dim xmlSpec() As SqlParameter

            Dim ds As New DataSet
            Dim Param1 As New SqlParameter
            Dim Param2 As New SqlParameter

            Dim Ds3 As New DataSet

            'Parameters for the company information
            Param2.ParameterName = "@Company_Id"
            Param2.DbType = DbType.Int64
            ' The company id travels in the text box Tag; Val turns it into a number, and text
            ' that does not start with digits gives 0.
            Param2.Value = Val(TextBoxCompany.Tag)
            ' ReDim without Preserve makes a fresh one-slot array; Param2 is kept and reused as
            ' the second slot of the report call below.
            ReDim xmlSpec(0)
            xmlSpec(0) = Param2
            StrContent = WovenSales.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", xmlSpec).OuterXml
            ' Each of the three checks below stops the report with the same message, so a missing
            ' header blocks the report even when receipts exist.
            Ds3 = GetDataSet(StrContent)
            If Ds3 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds3.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If Ds3.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                ' Fields are joined as Address1,Address2,City - Zip_Code; for example "A1", "A2",
                ' "C" and "100" give "A1,A2,C - 100". The result goes into a shared field that
                ' each report routine overwrites before using it.
                companyAddress = Trim(Ds3.Tables(0).Rows(0)("Address1")) & "," & Trim(Ds3.Tables(0).Rows(0)("Address2")) & "," & Trim(Ds3.Tables(0).Rows(0)("City")) & " - " & Trim(Ds3.Tables(0).Rows(0)("Zip_Code"))
            End If

            'parameters for the Report Purpose
            Param1.ParameterName = "@StrCond"
            Param1.DbType = DbType.String
            ' The helper below passes the same Condition key, so both procedures see the same
            ' filter and the helper's rows cover every receipt listed here.
            Param1.Value = Condition("PaymentReceiptDetails")


            ' The report procedure takes @StrCond first and @Company_Id second, both sent as
            ' SqlParameter objects.
            ReDim xmlSpec(1)
            xmlSpec(0) = Param1
            xmlSpec(1) = Param2
            StrContent = WovenSales.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", xmlSpec).OuterXml
            ds = GetDataSet(StrContent)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If


                Dim r As Integer
                For r = 0 To ds.Tables(0).Rows.Count - 1
                    ' Runs one extra procedure call per receipt row, so N rows cost N+1 round
                    ' trips. If the helper finds nothing it shows its own message and returns
                    ' Nothing, which Trim turns into an empty string.
                    ds.Tables(0).Rows(r)("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(Val(ds.Tables(0).Rows(r)("Payment_Receipt_Id"))))
                Next
                ' Commits the edited SalesBillNo values so the table holds no pending changes when
                ' it is bound to the report.
                ds.AcceptChanges()

                Dim FP As New frmRDLCReportViewer
                ' The RDLC file is resolved from the executable folder and must sit in its RDLC
                ' subfolder at run time.
                Dim reportPath As String = Application.StartupPath & "\RDLC\PaymentReceiptDetails.rdlc"
                FP.ReportViewer1.LocalReport.ReportPath = reportPath

                'formula fields .....
                'company name 
                Dim reportParameter1 As New ReportParameter()
                reportParameter1.Name = "CompanyName"
                reportParameter1.Values.Add(Trim(TextBoxCompany.Text))
                'company Address
                Dim reportParameter2 As New ReportParameter()
                reportParameter2.Name = "CompanyAddress"
                reportParameter2.Values.Add(Trim(companyAddress))
                'Report Type
                Dim reportParameter4 As New ReportParameter()
                reportParameter4.Name = "ReportHeading"
                ' When ComboBoxDateType index 1 is selected, both ends of the range show the From
                ' date, for example "Between  05/01  and  05/01". Otherwise the To date closes the
                ' heading.
                reportParameter4.Values.Add("Payment Receipt Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

                'Customer Name...
                Dim reportParameter5 As New ReportParameter()
                reportParameter5.Name = "CustomerName"
                ' A Tag of 0 means no customer is chosen, and a single space is sent instead of a
                ' label.
                If Val(TextBoxCustomer.Tag) = 0 Then
                    reportParameter5.Values.Add(" ")
                Else
                    reportParameter5.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
                End If

                ' The names added here must match the parameters declared in the RDLC file, or
                ' SetParameters fails and the Catch shows the message.
                Dim reportParameters As New List(Of ReportParameter)
                reportParameters.Add(reportParameter1)
                reportParameters.Add(reportParameter2)
                reportParameters.Add(reportParameter4)
                reportParameters.Add(reportParameter5)

                'end of formula fields

                FP.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", ds.Tables(0)))
                ' Parameters are set only after ReportPath, because the local report validates
                ' them against the loaded definition. The data source name passed just above must
                ' match the dataset name inside the RDLC.
                FP.ReportViewer1.LocalReport.SetParameters(reportParameters)
                FP.ShowInTaskbar = True
                FP.ReportViewer1.ZoomMode = ZoomMode.Percent
                FP.ReportViewer1.ZoomPercent = 100
                ' RefreshReport renders with the bound table and parameters. Show opens the viewer
                ' modelessly, so this function returns at once and several viewers can stay open.
                FP.ReportViewer1.RefreshReport()
                FP.Show()

            End If
        Catch ex As Exception
            ' Any failure, including one rethrown by the bill-number helper, ends as a message box
            ' and the function returns Nothing.
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Joins with commas every SalesBillNo linked to one receipt. The procedure gets the same
    ''' report condition on every call, so the receipt id is applied only in the local Select. On an
    ''' empty result it shows a message and returns Nothing. An exception is passed to the caller.
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(ByVal PaymentReceiptId As Integer) As String
        ' The Catch only rethrows, so errors reach PaymentReceiptDetails_Report, where they end
        ' the whole report rather than a single row.
        Try

            Dim StrContent As String
            Dim xmlDoc As New XmlDocument
            Dim WovenSales As New WovenService
            Dim xmlSpec() As SqlParameter
            Dim ds As New DataSet
            Dim Param1 As New SqlParameter
            Dim StrSalesBillNo As String
            StrSalesBillNo = ""

            Param1.ParameterName = "@StrCond"
            Param1.DbType = DbType.String
            Param1.Value = Condition("PaymentReceiptDetails")

            ReDim xmlSpec(0)
            xmlSpec(0) = Param1
            ' The procedure returns bill rows for every receipt matching the condition; the same
            ' full set is fetched again on each call.
            StrContent = WovenSales.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", xmlSpec).OuterXml
            ds = GetDataSet(StrContent)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If


                Dim ItemIdRow() As DataRow
                ' Builds a filter such as " Payment_Receipt_Id ='57'"; DataTable.Select converts
                ' the quoted value to the column's type for the comparison.
                ItemIdRow = ds.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")
                Dim r As Integer
                For r = 0 To ItemIdRow.Length - 1
                    ' Every matching bill number is added with a trailing comma; for example "S1"
                    ' and "S2" give "S1,S2,".
                    StrSalesBillNo = StrSalesBillNo & Trim(ItemIdRow(r)("SalesBillNo")) & ","
                Next
                ' Removes the last comma, so "S1,S2," becomes "S1,S2". With no matching rows the
                ' string stays empty, and the length check stops Left from being called with -1.
                If StrSalesBillNo.Length > 0 Then StrSalesBillNo = Microsoft.VisualBasic.Left(StrSalesBillNo, StrSalesBillNo.Length - 1)
                Return StrSalesBillNo
            End If

        Catch ex As Exception
            ' Rethrowing with a bare Throw keeps the original stack trace for the caller's
            ' handler.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Friend makes it callable from elsewhere in the assembly. It follows the same
    ''' header-then-report steps as PaymentReceiptDetails_Report, with a different Condition key and
    ''' RDLC file, and with no per-row lookup.
    ''' </summary>
    Friend Function CustomerOutstanding_Report()


        Try

            Dim StrContent As String
            Dim xmlDoc As New XmlDocument
            Dim WovenSales As New WovenService
            Dim xmlSpec() As SqlParameter

            Dim ds As New DataSet
            Dim Param1 As New SqlParameter
            Dim Param2 As New SqlParameter

            Dim Ds2 As New DataSet


            'Parameters for the company information
            Param2.ParameterName = "@Company_Id"
            Param2.DbType = DbType.Int64
            Param2.Value = Val(TextBoxCompany.Tag)
            ReDim xmlSpec(0)
            xmlSpec(0) = Param2
            StrContent = WovenSales.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", xmlSpec).OuterXml
            ' The outstanding report is blocked entirely when the company header returns no table
            ' or no rows.
            Ds2 = GetDataSet(StrContent)
            If Ds2 Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If Ds2.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If Ds2.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If

                companyAddress = Trim(Ds2.Tables(0).Rows(0)("Address1")) & "," & Trim(Ds2.Tables(0).Rows(0)("Address2")) & "," & Trim(Ds2.Tables(0).Rows(0)("City")) & " - " & Trim(Ds2.Tables(0).Rows(0)("Zip_Code"))


            End If


            'parameters for the Report Purpose
            Param1.ParameterName = "@StrCond"
            Param1.DbType = DbType.String
            ' The key "CustomerOutstandingReceipts" selects the filter Condition builds for this
            ' report; the company id is again sent as the second parameter.
            Param1.Value = Condition("CustomerOutstandingReceipts")


            ReDim xmlSpec(1)
            xmlSpec(0) = Param1
            xmlSpec(1) = Param2
            StrContent = WovenSales.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report ", xmlSpec).OuterXml
            ds = GetDataSet(StrContent)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If ds.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If
                If ds.Tables(0).Rows.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                End If


                Dim FP As New frmRDLCReportViewer
                ' Loaded from the RDLC subfolder of the executable folder, like the payment
                ' report.
                Dim reportPath As String = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsReport.rdlc"
                FP.ReportViewer1.LocalReport.ReportPath = reportPath

                'formula fields .....
                'company name 
                Dim reportParameter1 As New ReportParameter()
                reportParameter1.Name = "CompanyName"
                reportParameter1.Values.Add(Trim(TextBoxCompany.Text))
                'company Address
                Dim reportParameter2 As New ReportParameter()
                reportParameter2.Name = "CompanyAddress"
                reportParameter2.Values.Add(Trim(companyAddress))
                'Report Type
                Dim reportParameter4 As New ReportParameter()
                reportParameter4.Name = "ReportHeading"
                ' Follows the same date rule as the payment heading: date type index 1 repeats the
                ' From date as the end of the range.
                reportParameter4.Values.Add("Outstanding Receipts Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

                'Customer Name...
                Dim reportParameter5 As New ReportParameter()
                reportParameter5.Name = "CustomerName"
                If Val(TextBoxCustomer.Tag) = 0 Then
                    reportParameter5.Values.Add(" ")
                Else
                    reportParameter5.Values.Add(" For the Customer :" & Trim(TextBoxCustomer.Text))
                End If

                Dim reportParameters As New List(Of ReportParameter)
                reportParameters.Add(reportParameter1)
                reportParameters.Add(reportParameter2)
                reportParameters.Add(reportParameter4)
                reportParameters.Add(reportParameter5)

                'end of formula fields

                FP.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Sales_OutstandingReceipts_Report_USP_Sales_Outstanding_Receipt_Report", ds.Tables(0)))
                ' The data source name must match the dataset defined in
                ' SalesOutstandingReceiptsReport.rdlc.
                FP.ReportViewer1.LocalReport.SetParameters(reportParameters)
                FP.ShowInTaskbar = True
                FP.ReportViewer1.ZoomMode = ZoomMode.Percent
                FP.ReportViewer1.ZoomPercent = 100
                FP.ReportViewer1.RefreshReport()
                FP.Show()
            End If
        Catch ex As Exception
            ' Errors are shown as a message and the function returns Nothing.
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Fills the on-screen grid rather than opening a viewer. It reads the header, the statement
    ''' rows and the opening balance through three procedure calls, then lays out the rows with a
    ''' running balance. It returns nothing and signals empty results only by message.
    ''' </summary>
    Private Function CustomerStatementAccount()

        Try
            Dim StrContent As String
            Dim xmlDoc As New XmlDocument
            Dim WovenSales As New WovenService
            Dim xmlSpec() As SqlParameter
            Dim ds As New DataSet
            Dim Ds1 As New DataSet

            ' A customer must be chosen first; without one the user is told, focus returns to the
            ' customer box, and no procedure runs.
            If Val(TextBoxCustomer.Tag) = 0 Then
                MsgBox(Global_SelectCustomer_Message, MsgBoxStyle.Critical, Me.Text)
                TextBoxCustomer.Focus()
                Exit Function
            Else
                Dim Param2 As New SqlParameter
                Dim Param3 As New SqlParameter
                Dim Param4 As New SqlParameter
                Dim Param5 As New SqlParameter
                Dim Param6 As New SqlParameter
                Dim Param7 As New SqlParameter
                Dim Param8 As New SqlParameter
                Dim CreditAmt As Double = 0
                Dim DebitAmt As Double = 0
                Dim TotalCreditAmt As Double = 0
                Dim TotalDebitAmt As Double = 0
                Dim CloseBal As Double = 0

                ' ReportType is set to "R" before the parameters are built.
                ReportType = "R"
                Dim Ds3 As New DataSet
                Param8.ParameterName = "@Company_Id"
                Param8.DbType = DbType.Int64
                Param8.Value = Val(TextBoxCompany.Tag)
                ReDim xmlSpec(0)
                xmlSpec(0) = Param8
                StrContent = WovenSales.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", xmlSpec).OuterXml
                Ds3 = GetDataSet(StrContent)
                If Ds3 Is Nothing Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Ds3.Tables.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                    If Ds3.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                    ' The address is stored in the shared field even though this routine fills
                    ' only the grid.
                    companyAddress = Trim(Ds3.Tables(0).Rows(0)("Address1")) & "," & Trim(Ds3.Tables(0).Rows(0)("Address2")) & "," & Trim(Ds3.Tables(0).Rows(0)("City")) & " - " & Trim(Ds3.Tables(0).Rows(0)("Zip_Code"))

                End If

                'Parameters for the customer information
                Param2.ParameterName = "@Customer_Id"
                Param2.DbType = DbType.Int64
                Param2.Value = Val(TextBoxCustomer.Tag)

                Param3.ParameterName = "@Type"
                Param3.DbType = DbType.String
                Param3.Value = Trim(CommonMessages.ReportType)

                'Parameters for the date information
                Param4.ParameterName = "@FromDt"
                Param4.DbType = DbType.String
                ' Dates are sent as strings in the form DtToYMD produces, not as date-typed
                ' parameters.
                Param4.Value = Trim(DtToYMD(DateTimePickerFromDate.Value))

                Param5.ParameterName = "@ToDt"
                Param5.DbType = DbType.String
                Param5.Value = Trim(DtToYMD(DateTimePickerToDate.Value))

                'Parameters for the Company & Branch information
                Param6.ParameterName = "@CompanyId"
                Param6.DbType = DbType.Int64
                ' The statement is scoped by the global company and branch ids, while the header
                ' above used the company chosen in TextBoxCompany.
                Param6.Value = Val(gblCompId)

                Param7.ParameterName = "@BranchId"
                Param7.DbType = DbType.Int64
                Param7.Value = Val(gblBranchId)

                ReDim xmlSpec(5)
                xmlSpec(0) = Param2 'Customer_Id
                xmlSpec(1) = Param3 'Type
                xmlSpec(2) = Param4 'FromDt
                xmlSpec(3) = Param5 'ToDt
                xmlSpec(4) = Param6 'CompanyId
                xmlSpec(5) = Param7 'BranchId
                ' RbtSummary picks the summary procedure, otherwise the detail procedure. The loop
                ' below reads Voucher_No, Voucher_Date, Narration, Debit and Credit from either
                ' one.
                If RbtSummary.Checked = True Then
                    StrContent = WovenSales.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", xmlSpec).OuterXml
                Else
                    StrContent = WovenSales.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report_Dtl", xmlSpec).OuterXml
                End If
                ds = GetDataSet(StrContent)

                ' A fresh array with the same six parameters in the same order is passed to the
                ' opening-balance procedure.
                ReDim xmlSpec(5)
                xmlSpec(0) = Param2 'Customer_Id
                xmlSpec(1) = Param3 'Type
                xmlSpec(2) = Param4 'FromDt
                xmlSpec(3) = Param5 'ToDt
                xmlSpec(4) = Param6 'CompanyId
                xmlSpec(5) = Param7 'BranchId
                StrContent = WovenSales.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report_CreditDebit", xmlSpec).OuterXml
                ' Ds1 is checked separately below; a missing or empty result only means a zero
                ' opening balance and never stops the statement.
                Ds1 = GetDataSet(StrContent)

                ' Only an empty statement result stops here; Clears runs before leaving so no
                ' earlier data stays on screen.
                If ds Is Nothing Then
                    MsgBox("Records Not Found")
                    Call Clears()
                    Exit Function
                Else
                    If ds.Tables.Count = 0 Then
                        MsgBox("Records Not Found")
                        Call Clears()
                        Exit Function
                    End If
                    If ds.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Call Clears()
                        Exit Function
                    End If
                    With GrdDtls
                        ' Row 1 is the brought-forward line. Columns 5 and 6 start at zero and are
                        ' overwritten by the opening balance if one is found. Rows left from Show Report go first.
                        .MaxRows = 0 : .MaxRows = 1
                        .Row = 1
                        .Col = COLVoucherNo
                        .Text = "Brought Forward"
                        .TypeHAlign = 1
                        .Row = 1 : .Col = COLDebit
                        .Text = 0
                        .Row = 1 : .Col = COLCredit
                        .Text = 0

                        ' All four boxes are emptied first, because only one closing box is
                        ' written below.
                        txtClosingDebit.Text = ""
                        txtClosingCredit.Text = ""
                        TxttotalCredit.Text = ""
                        TxtTotalDebit.Text = ""
                        If Ds1 Is Nothing Then
                            CreditAmt = 0
                            DebitAmt = 0
                        Else
                            If Ds1.Tables.Count = 0 Then
                                CreditAmt = 0
                                DebitAmt = 0
                            Else
                                If Ds1.Tables(0).Rows.Count = 0 Then
                                    CreditAmt = 0
                                    DebitAmt = 0
                                Else
                                    ' A negative OpenBal is treated as credit: -500 gives
                                    ' CreditAmt -500 and shows 500 in the credit cell of row 1. A
                                    ' value of 300 or 0 goes to DebitAmt and the debit cell.
                                    If Val(Ds1.Tables(0).Rows(0)("OpenBal")) < 0 Then
                                        CreditAmt = Ds1.Tables(0).Rows(0)("OpenBal")
                                        DebitAmt = 0
                                        .Row = 1 : .Col = COLCredit
                                        .Text = Math.Abs(CreditAmt)
                                    Else
                                        DebitAmt = Ds1.Tables(0).Rows(0)("OpenBal")
                                        CreditAmt = 0
                                        .Row = 1 : .Col = COLDebit
                                        .Text = Math.Abs(DebitAmt)
                                    End If
                                End If
                            End If
                        End If

                        ' Dropping to one row first keeps only the brought-forward line; the
                        ' second assignment then adds one grid row per data row, starting at row
                        ' 2.
                        .MaxRows = 1
                        .MaxRows = ds.Tables(0).Rows.Count + 1
                        Dim r As Integer
                        For r = 0 To ds.Tables(0).Rows.Count - 1
                            .Row = r + 2
                            .Col = COLVoucherNo : .Text = ds.Tables(0).Rows(r)("Voucher_No")
                            .Col = COLVoucherDate : .Text = ds.Tables(0).Rows(r)("Voucher_Date")
                            .Col = COLNarration : .Text = ds.Tables(0).Rows(r)("Narration")
                            ' Debit and Credit are summed as they are written, so the totals cover
                            ' only the statement rows and leave out the opening balance.
                            .Col = COLDebit : .Text = ds.Tables(0).Rows(r)("Debit") : TotalDebitAmt = TotalDebitAmt + ds.Tables(0).Rows(r)("Debit")
                            .Col = COLCredit : .Text = ds.Tables(0).Rows(r)("Credit") : TotalCreditAmt = TotalCreditAmt + ds.Tables(0).Rows(r)("Credit")
                            ' The running balance is the opening amount (DebitAmt positive or
                            ' CreditAmt negative, the other being zero), plus debits minus credits
                            ' so far. With OpenBal -500, a debit of 200 gives -300, and a later
                            ' credit of 100 gives -400.
                            CloseBal = DebitAmt + CreditAmt + TotalDebitAmt - TotalCreditAmt
                            .Col = COLBalance : .Text = CloseBal
                        Next
                        ' Totals are shown as absolute values with grouping and two decimals; for
                        ' example 1234.5 shows as "1,234.50".
                        TxttotalCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Math.Abs(TotalCreditAmt)))
                        TxtTotalDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Math.Abs(TotalDebitAmt)))
                        ' Uses the same formula as the last CloseBal, so Cls equals the balance in
                        ' the final grid row.
                        Dim Cls As Double = DebitAmt + CreditAmt + TotalDebitAmt - TotalCreditAmt

                        ' A negative result goes to the credit box in red, such as -400 shown as
                        ' "400.00". Zero or more goes to the debit box, so a zero balance shows
                        ' "0.00" there.
                        If Cls < 0 Then
                            txtClosingCredit.Text = String.Format("{0:#,##0.00}", Double.Parse(Math.Abs(Cls)))
                            txtClosingCredit.ForeColor = Color.Red
                        Else
                            txtClosingDebit.Text = String.Format("{0:#,##0.00}", Double.Parse(Math.Abs(Cls)))
                        End If
                    End With
                End If
            End If

        Catch ex As Exception
            ' Any error while fetching or filling the grid is shown as its message; rows already
            ' written stay in the grid.
            MsgBox(ex.Message)
        End Try

    End Function

End Class
End Namespace
