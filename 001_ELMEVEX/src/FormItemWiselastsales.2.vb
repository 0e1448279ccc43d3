' Three report routines share one pattern. Each first reads the company header through the web
' service's FillDatasetFromProcedure, turns the returned XML into a DataSet with GetDataSet, and
' builds companyAddress from it. It then calls a report procedure whose filter text comes from
' Condition. LoadCustomerOutstanding_Summary_Report writes each ledger row into the
' GridOSRecievable spread and puts the totals in text boxes, while the other two routines hand
' their table to a new frmRDLCReportViewer along with the company, heading and customer
' parameters. When the service returns nothing or no table, a routine shows "Records Not Found"
' and returns, and on the account query the two outstanding routines also reset the grid and
' totals through clearItemsOSR.
Imports ELMEVEX.WovenServ
Imports System.Xml
Namespace ELMEVEX
Partial Public Class FormItemWiselastsales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Spread rows are 1-based. The load routine writes columns 1, 2, 3 and 5 to 8 and never
    ''' touches column 4.
    ''' </summary>
    Friend WithEvents GridOSRecievable As AxFPSpreadADO.AxfpSpread

    ' Added on 04-April-2020 for Customer Name Address Add through Bill

    ' Customer Outstanding Summary Report 
    Private Function LoadCustomerOutstanding_Summary_Report()
        ' Builds the on-screen outstanding summary. It runs one account query for the picker dates
        ' and shows one grid row per returned ledger. Signed amounts follow one rule throughout: a
        ' negative value is shown as its absolute value with " Cr", and anything else with " Dr".
        Dim strColumnNames As String
        Dim CLngAmt As Decimal
        ' Running sum of the signed opening balances of all rows. Its sign alone chooses Dr or Cr
        ' for TextBoxOpenBal.
        Dim DOpeningBal As Double = 0
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim objWS As New WovenServ.WovenService
            Dim ds As New DataSet
            Dim parameter As New SqlParameter
            Dim cmpparameter As New SqlParameter
            Dim CustomerID As New SqlParameter
            Dim FromDate As New SqlParameter
            Dim LoadOutstanding As New SqlParameter
            Dim ToDate As New SqlParameter
            Dim OP As New SqlParameter

            Dim strRecAmt As Decimal = 0


            Dim LdsColourRate As New DataSet


            Dim OtherRecAmt As Decimal = 0

            Dim strViaRecAmt As String
            Dim TotalAmt As Decimal = 0

            Dim strTotalAmt As String
            ' The same company parameter object is sent to the header procedure and again in the
            ' account query's parameter array.
            cmpparameter.ParameterName = "@Company_Id"
            cmpparameter.DbType = DbType.Int64
            cmpparameter.Value = Val(TextBoxCompany.Tag)

            Dim cmpWhereParams() As SqlParameter = {cmpparameter}
            ' The call returns an XML document whose OuterXml is parsed back into a DataSet. The
            ' three checks below keep Rows(0) from being read on a null result, a result with no
            ' table or a result with no rows.
            strColumnNames = objWS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", cmpWhereParams).OuterXml()
            ds = GetDataSet(strColumnNames)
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

            ' Added on 04-April-2020 for Customer Name Address Add through Bill
            companyAddress = Trim(ds.Tables(0).Rows(0)("Address1")) & "," & Trim(ds.Tables(0).Rows(0)("Address2")) & "," & Trim(ds.Tables(0).Rows(0)("City")) & " - " & Trim(ds.Tables(0).Rows(0)("Zip_Code")) & ", TR No : " & Trim(ds.Tables(0).Rows(0)("Banner"))


            parameter.ParameterName = "@StrCon"
            parameter.DbType = DbType.String
            ' @StrCon carries the text from Condition: optional ledger, company and branch filters
            ' plus the inclusive T.Trans_Date range.
            parameter.Value = Condition("CustomerOutstandingSummary")

            ' Forces the date-type combo to its first entry. The later report headings test
            ' SelectedIndex = 1, so they will show the full from–to range after this routine runs.
            ComboBoxDateType.SelectedIndex = 0
            FromDate.ParameterName = "@FromDate"
            FromDate.DbType = DbType.String
            ' Dates travel as strings produced by DtToYMD, so they must match the format the
            ' procedure compares against.
            FromDate.Value = DtToYMD(DateTimePickerFromDate.Text).ToString()

            CustomerID.ParameterName = "@LedgerId"
            CustomerID.DbType = DbType.Int64
            CustomerID.Value = Val(TextBoxCustomer.Tag)

            ' Added on 16th October 2018 for regularized
            Dim flag As New SqlParameter
            Dim chkPDCstr As String = ""
            If ChkPDC.Checked = False Then
                chkPDCstr = " and T.Regularized='Y'"
            End If
            flag.ParameterName = "@PdcStr"
            flag.DbType = DbType.String

            ' With PDC ticked, @PdcStr is a single space and adds no filter. Unticked, it
            ' restricts the rows to transactions with T.Regularized = 'Y'.
            If ChkPDC.Checked = True Then

                flag.Value = " "
            Else

                flag.Value = " and T.Regularized ='Y'"
            End If


            OP.ParameterName = "@Group_Id"
            OP.DbType = DbType.String

            ' @Group_Id is a SQL fragment rather than a number, and the procedure inserts it as
            ' text.
            OP.Value = "and Group_Id in (27)"

            LoadOutstanding.ParameterName = "@OpenBal"
            LoadOutstanding.DbType = DbType.String
            ' Keeps only ledgers whose closing balance, floored, is not zero. For example, opening
            ' 100 plus debit 50 minus credit 150.40 gives floor(-0.40) = -1, so the ledger is
            ' kept, while a closing balance of 0.40 floors to 0 and the ledger is dropped.
            LoadOutstanding.Value = " and floor(((OpeningBal+ convert(numeric(18,2),sum(Debit))) - convert(numeric(18,2),sum(Credit)))) <> 0 "

            ToDate.ParameterName = "@ToDate"
            ToDate.DbType = DbType.String
            ToDate.Value = DtToYMD(DateTimePickerToDate.Text).ToString()

            Dim whereParams() As SqlParameter = {cmpparameter, CustomerID}
            ' The account query receives eight named parameters: the filter text, both dates, the
            ' ledger and company ids, and the PDC, group and balance fragments.
            Dim whereParamscount() As SqlParameter = {parameter, FromDate, CustomerID, cmpparameter, flag, OP, LoadOutstanding, ToDate}
            strColumnNames = objWS.FillDatasetFromProcedure("USP_Customer_Accounts_Summary", whereParamscount).OuterXml()
            ds = GetDataSet(strColumnNames)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                ' Clearing here stops the previous search's rows and totals from staying on screen
                ' after an empty result.
                clearItemsOSR()
                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsOSR()
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsOSR()
                Exit Function
            End If
            Dim dtTotalAmt As Double
            ' OSTAmount and OSPAmount are form-level running totals of debit and credit. They are
            ' cleared before the loop and again after display, so each call starts fresh.
            OSTAmount = Nothing
            OSPAmount = Nothing
            With GridOSRecievable
                ' The grid gets exactly one row per result row. Table row i goes to spread row i +
                ' 1 because spread rows start at 1.
                .MaxRows = ds.Tables(0).Rows.Count
                For i As Integer = 0 To .MaxRows - 1
                    .Row = (i + 1)
                    .Col = 1
                    .Text = Trim(ds.Tables(0).Rows(i)("CustomerName"))


                    .Row = (i + 1)
                    .Col = 2
                    .Text = Trim(ds.Tables(0).Rows(i)("Phone"))
                    .Row = (i + 1)
                    .Col = 3
                    .Text = Trim(ds.Tables(0).Rows(i)("MobileNo"))

                    .Row = (i + 1)
                    .Col = 5
                    ' A zero opening balance leaves the cell blank. For example, -250 shows as
                    ' "250.00 Cr" and 250 shows as "250.00 Dr", both right-aligned.
                    If Val(ds.Tables(0).Rows(i)("OpeningBal")) = 0 Then
                        .Text = ""
                    Else
                        If Val(ds.Tables(0).Rows(i)("OpeningBal")) < 0 Then
                            .Text = Format(Math.Abs(Val(ds.Tables(0).Rows(i)("OpeningBal"))), "#0.00") + " Cr"
                            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        Else
                            .Text = Format(Val(ds.Tables(0).Rows(i)("OpeningBal")), "#0.00") + " Dr"
                            .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                        End If

                    End If
                    DOpeningBal = DOpeningBal + Val(ds.Tables(0).Rows(i)("OpeningBal"))

                    .Col = 6
                    ' Debit and credit cells receive the raw Val result without formatting, unlike
                    ' the balance columns.
                    .Text = Val(ds.Tables(0).Rows(i)("Debit"))
                    OSTAmount += Val(ds.Tables(0).Rows(i)("Debit"))

                    .Col = 7
                    .Text = Val(ds.Tables(0).Rows(i)("Credit"))
                    OSPAmount += Val(ds.Tables(0).Rows(i)("Credit"))

                    .Col = 8

                    ' Closing balance per ledger is debit + opening − credit. For example, opening
                    ' -100, debit 300 and credit 50 give 150, shown as "150.00 Dr". A zero balance
                    ' shows as "0.00 Dr" because only negative values take Cr.
                    CLngAmt = Val(ds.Tables(0).Rows(i)("Debit")) + Val(ds.Tables(0).Rows(i)("OpeningBal")) - Val(ds.Tables(0).Rows(i)("Credit"))

                    If CLngAmt < System.Convert.ToDecimal(0) Then
                        strViaRecAmt = Math.Abs(CLngAmt).ToString("0.00")
                        .Text = strViaRecAmt + " Cr"
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    Else
                        strViaRecAmt = Math.Abs(CLngAmt).ToString("0.00")
                        .Text = strViaRecAmt + " Dr"
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    End If
                    dtTotalAmt = dtTotalAmt + Val(CLngAmt)


                Next i
            End With
            ' Total opening balance follows the same sign rule, so its Dr or Cr reflects the net
            ' of all ledgers.
            If DOpeningBal < 0 Then
                TextBoxOpenBal.Text = Math.Abs(DOpeningBal).ToString("#0.00") + " Cr"
            Else
                TextBoxOpenBal.Text = DOpeningBal.ToString("#0.00") + " Dr"
            End If
            txtTAmt.Text = Val(OSTAmount)
            ' The total is written once, then parsed back and reformatted with thousands
            ' separators. For example, 1234567.5 becomes "1,234,567.50".
            txtTAmt.Text = String.Format("{0:#,##0.00}", Double.Parse(txtTAmt.Text))
            txtPAmt.Text = Val(OSPAmount)
            txtPAmt.Text = String.Format("{0:#,##0.00}", Double.Parse(txtPAmt.Text))

            Dim Dbalancevalue As Double = 0
            ' The overall balance is recomputed from the three totals. Opening -100 with debits
            ' 500 and credits 600 gives -200, shown as "200.00 Cr".
            Dbalancevalue = DOpeningBal + OSTAmount - OSPAmount

            If Dbalancevalue < 0 Then
                txtBAmt.Text = Math.Abs(Dbalancevalue).ToString("#0.00") + " Cr"
            Else
                txtBAmt.Text = Dbalancevalue.ToString("#0.00") + " Dr"
            End If

            ' Clearing the shared totals after display keeps them from leaking into the next load
            ' or clear.
            OSTAmount = Nothing
            OSPAmount = Nothing
            OSBAmount = Nothing

        Catch ex As Exception
            ' Any exception, such as a missing column in the result, is only shown as a message.
            ' Grid rows already written before the error stay on screen.
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Empties the outstanding grid and totals. Setting MaxRows to 0 before resizing it to
    ''' COLTaxableAmt means the grid comes back with blank rows rather than old data.
    ''' </summary>
    Private Sub clearItemsOSR()
        GridOSRecievable.MaxRows = 0
        GridOSRecievable.MaxRows = COLTaxableAmt

        txtTAmt.Text = ""
        txtPAmt.Text = ""
        txtBAmt.Text = ""
        OSTAmount = Nothing
        OSPAmount = Nothing
        OSBAmount = Nothing

    End Sub

    ' Customer Outstanding Summary Report '
    Private Function CustomerOutstanding_Summary_Report()
        ' Runs the same header and account queries as the grid routine but sends the result table
        ' to an RDLC report. The address here ends with the GSTIN taken from TNGST, and the
        ' date-type combo keeps whatever choice the user made.
        Dim strColumnNames As String
        Dim CLngAmt As Decimal
        Dim DOpeningBal As Double = 0
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim objWS As New WovenServ.WovenService
            Dim ds As New DataSet
            Dim parameter As New SqlParameter
            Dim cmpparameter As New SqlParameter
            Dim CustomerID As New SqlParameter
            Dim FromDate As New SqlParameter
            Dim LoadOutstanding As New SqlParameter

            Dim OP As New SqlParameter

            Dim ToDate As New SqlParameter

            Dim strViaRecAmt As String

            Dim strTotalAmt As String
            Dim DsCmp As New DataSet
            Dim TaxableAmt As Decimal = 0
            Dim TaxAmt As Decimal = 0

            cmpparameter.ParameterName = "@Company_Id"
            cmpparameter.DbType = DbType.Int64
            cmpparameter.Value = Val(TextBoxCompany.Tag)

            Dim cmpWhereParams() As SqlParameter = {cmpparameter}
            strColumnNames = objWS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", cmpWhereParams).OuterXml()
            DsCmp = GetDataSet(strColumnNames)
            If DsCmp Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DsCmp.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If DsCmp.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Added on 04-April-2020 for Customer Name Address Add through Bill
            companyAddress = Trim(DsCmp.Tables(0).Rows(0)("Address1")) & "," & Trim(DsCmp.Tables(0).Rows(0)("Address2")) & "," & Trim(DsCmp.Tables(0).Rows(0)("City")) & " - " & Trim(DsCmp.Tables(0).Rows(0)("Zip_Code")) & ",GSTIN : " & Trim(DsCmp.Tables(0).Rows(0)("TNGST"))

            parameter.ParameterName = "@StrCon"
            parameter.DbType = DbType.String
            parameter.Value = Condition("CustomerOutstandingSummary")


            FromDate.ParameterName = "@FromDate"
            FromDate.DbType = DbType.String
            FromDate.Value = DtToYMD(DateTimePickerFromDate.Text).ToString()

            CustomerID.ParameterName = "@LedgerId"
            CustomerID.DbType = DbType.Int64
            CustomerID.Value = Val(TextBoxCustomer.Tag)

            ' Added on 16th October 2018 for regularized
            Dim flag As New SqlParameter
            Dim chkPDCstr As String = ""
            If ChkPDC.Checked = False Then
                chkPDCstr = " and T.Regularized='Y'"
            End If
            flag.ParameterName = "@PdcStr"
            flag.DbType = DbType.String

            If ChkPDC.Checked = True Then

                flag.Value = " "
            Else

                flag.Value = " and T.Regularized ='Y'"
            End If


            OP.ParameterName = "@Group_Id"
            OP.DbType = DbType.String

            OP.Value = "and Group_Id in (27)"

            LoadOutstanding.ParameterName = "@OpenBal"
            LoadOutstanding.DbType = DbType.String
            ' Unlike the grid routine, this balance fragment has no floor or numeric conversion,
            ' so any nonzero closing balance is kept. A ledger closing at 0.40 appears here but
            ' not in the grid.
            LoadOutstanding.Value = " and ((OpeningBal+ sum(Debit)) - sum(Credit)) <> 0 "

            ToDate.ParameterName = "@ToDate"
            ToDate.DbType = DbType.String
            ToDate.Value = DtToYMD(DateTimePickerToDate.Text).ToString()


            Dim whereParamscount() As SqlParameter = {parameter, FromDate, CustomerID, cmpparameter, flag, OP, LoadOutstanding, ToDate}
            strColumnNames = objWS.FillDatasetFromProcedure("USP_Customer_Accounts_Summary", whereParamscount).OuterXml()
            ds = GetDataSet(strColumnNames)
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                clearItemsOSR()
                Exit Function
            End If
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                clearItemsOSR()
                Exit Function
            End If


            Dim Rptfrm As New frmRDLCReportViewer
            Dim ReportPath As String = ""
            ' The report file is read from the RDLC folder under the application's startup
            ' directory. The data source name passed below must match the dataset name defined
            ' inside that file.
            ReportPath = Application.StartupPath & "\RDLC\SalesOutstandingReceiptsSummaryReport.rdlc"
            Rptfrm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim Cmpname As New Microsoft.Reporting.WinForms.ReportParameter
            Cmpname.Name = "CompanyName"
            Cmpname.Values.Add(Trim(TextBoxCompany.Text))

            Dim Cmpadd As New Microsoft.Reporting.WinForms.ReportParameter
            Cmpadd.Name = "CompanyAddress"
            Cmpadd.Values.Add(Trim(companyAddress))

            Dim Repthead As New Microsoft.Reporting.WinForms.ReportParameter
            Repthead.Name = "ReportHeading"
            ' When the date type is index 1, meaning a single date, both ends of the heading show
            ' the from date. For example, "Between 01/05/2023 and 01/05/2023"; any other index
            ' shows the from and to pickers.
            Repthead.Values.Add("Customer Outstanding Summary Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

            Dim CustName As New Microsoft.Reporting.WinForms.ReportParameter
            CustName.Name = "CustomerName"

            ' A zero customer Tag means no customer was chosen. In that case the parameter still
            ' gets a single space so the report receives a value.
            If Val(TextBoxCustomer.Tag) = 0 Then
                CustName.Values.Add(" ")
            Else
                CustName.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim para As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            para.Add(Cmpname)
            para.Add(Cmpadd)
            para.Add(Repthead)
            para.Add(CustName)

            Rptfrm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_OutstandingReceipts_Summary_Report_USP_Sales_Outstanding_Receipt_Summary_Report", ds.Tables(0)))
            ' Parameter names must match those declared in the report. A mismatch raises an
            ' exception, which the Catch block below shows as a message.
            Rptfrm.ReportViewer1.LocalReport.SetParameters(para)
            Rptfrm.ShowInTaskbar = True
            Rptfrm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            Rptfrm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            Rptfrm.ReportViewer1.ZoomPercent = 100
            Rptfrm.ReportViewer1.RefreshReport()
            ' The viewer is shown modelessly, so every call opens another viewer window while this
            ' form stays usable.
            Rptfrm.Show()


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ' Added on 06-01-2023 for Payment Receipt Details
    Private Function PaymentReceiptDetails_Report()
        ' Lists payment receipts filtered by Condition("PaymentReceiptDetails") and the company
        ' id. It fills each row's SalesBillNo before binding the table to the
        ' PaymentReceiptDetails report.
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim objWS As New WovenServ.WovenService
            Dim ds As New DataSet

            Dim parameter As New SqlParameter
            Dim cmpparameter As New SqlParameter
            Dim strColumnNames As String
            Dim lngCmpID As Long
            cmpparameter.ParameterName = "@Company_Id"
            cmpparameter.DbType = DbType.Int64
            cmpparameter.Value = Val(TextBoxCompany.Tag)

            Dim Dsup As New DataSet
            Dim cmpWhereParams() As SqlParameter = {cmpparameter}
            strColumnNames = objWS.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", cmpWhereParams).OuterXml()
            Dsup = GetDataSet(strColumnNames)
            If Dsup Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If Dsup.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            If Dsup.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' Added on 04-April-2020 for Customer Name Address Add through Bill
            companyAddress = Trim(Dsup.Tables(0).Rows(0)("Address1")) & "," & Trim(Dsup.Tables(0).Rows(0)("Address2")) & "," & Trim(Dsup.Tables(0).Rows(0)("City")) & " - " & Trim(Dsup.Tables(0).Rows(0)("Zip_Code")) & ", GSTIN : " & Trim(Dsup.Tables(0).Rows(0)("TNGST"))
            ' This procedure takes its filter as @StrCond, not @StrCon as in the outstanding
            ' query.
            parameter.ParameterName = "@StrCond"
            parameter.DbType = DbType.String
            parameter.Value = Condition("PaymentReceiptDetails")


            Dim wherestring() As SqlParameter = {parameter, cmpparameter}
            strColumnNames = objWS.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", wherestring).OuterXml()
            ds = GetDataSet(strColumnNames)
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


            Dim Cnt As Integer

            For Cnt = 0 To ds.Tables(0).Rows.Count - 1
                ' Makes one lookup call per receipt row, passing the receipt id. Val followed by
                ' CInt turns a non-numeric id into 0, and an id beyond Integer range throws, which
                ' ends the report through the Catch block.
                ds.Tables(0).Rows(Cnt)("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(CInt(Val(ds.Tables(0).Rows(Cnt)("Payment_Receipt_Id")))))
            Next
            ' Commits the SalesBillNo edits so every row is in the Unchanged state before the
            ' table is bound to the report.
            ds.AcceptChanges()

            Dim Rptfrm As New frmRDLCReportViewer
            Dim ReportPath As String = ""
            ReportPath = Application.StartupPath & "\RDLC\PaymentReceiptDetails.rdlc"
            Rptfrm.ReportViewer1.LocalReport.ReportPath = ReportPath
            Dim Cmpname As New Microsoft.Reporting.WinForms.ReportParameter
            Cmpname.Name = "CompanyName"
            Cmpname.Values.Add(Trim(TextBoxCompany.Text))

            Dim Cmpadd As New Microsoft.Reporting.WinForms.ReportParameter
            Cmpadd.Name = "CompanyAddress"
            Cmpadd.Values.Add(Trim(companyAddress))

            Dim Repthead As New Microsoft.Reporting.WinForms.ReportParameter
            Repthead.Name = "ReportHeading"
            ' Uses the same heading rule as the outstanding report: a date type of index 1 repeats
            ' the from date as the end of the range.
            Repthead.Values.Add("Payment Receipt Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))


            'CustomerName
            Dim CustName As New Microsoft.Reporting.WinForms.ReportParameter
            CustName.Name = "CustomerName"
            If Val(TextBoxCustomer.Tag) = 0 Then
                CustName.Values.Add(" ")
            Else
                CustName.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
            End If

            Dim para As New List(Of Microsoft.Reporting.WinForms.ReportParameter)()
            para.Add(Cmpname)
            para.Add(Cmpadd)
            para.Add(Repthead)
            para.Add(CustName)

            Rptfrm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", ds.Tables(0)))
            Rptfrm.ReportViewer1.LocalReport.SetParameters(para)
            Rptfrm.ShowInTaskbar = True
            Rptfrm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            Rptfrm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            Rptfrm.ReportViewer1.ZoomPercent = 100
            Rptfrm.ReportViewer1.RefreshReport()
            Rptfrm.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Builds the filter text the report procedures append to their WHERE. Every clause starts
    ''' with " and"; a zero Tag adds no filter for that field.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' StrCond is a form-level field. Resetting it first stops clauses from an earlier call
        ' piling up, and it still holds the last result after the function returns.
        StrCond = ""
        Select Case RptName
            Case "CustomerOutstandingSummary"
                ' Ledger transactions (alias T), as in the ledger report's condition.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and T.LedgerId = " & Val(TextBoxCustomer.Tag)
                ' Company and branch filters apply only when their Tags are nonzero. For example,
                ' company 3 with branch 0 adds just " and T.CompanyId = 3".
                If Val(TextBoxCompany.Tag) <> 0 Then StrCond = StrCond & " and T.CompanyId = " & Val(TextBoxCompany.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and T.BranchId = " & Val(txtBranchName.Tag)
                ' SQL Server style 112 renders Trans_Date as yyyymmdd, so the BETWEEN is a string
                ' comparison that is only correct if DtToYMD produces that same form. Both end
                ' dates are included.
                StrCond = StrCond & " and  convert(varchar(10),T.Trans_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            Case "CustomerOutstandingReceipts"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                ' A nonzero delay-day count takes precedence over the pickers. For example, 30
                ' keeps bills dated no more than 30 days before today, whatever dates are
                ' selected.
                If Val(TextBoxdelaydays.Text) <> 0 Then
                    StrCond = StrCond & " And  DATEDIFF(day, SBH.Sales_Bill_Date, getdate()) <= " & Val(TextBoxdelaydays.Text)
                ElseIf ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' The ORDER BY is appended after the filters. It only works where the procedure
                ' places this text at the very end of its query.
                StrCond = StrCond & " order by CM.Customer_Name,SBH.Sales_Bill_No "
            Case "PaymentReceiptDetails"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and PRH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                ' ReportType is trimmed and quoted into the Type filter, so the receipts are
                ' narrowed to the form's current report type.
                StrCond = StrCond & " and PRH.Type = '" & Trim(ReportType) & "'"
                ' Receipts have no delay-day option. The date type alone chooses between an exact
                ' receipt date and an inclusive range.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
        End Select
        ' An unrecognised report name returns an empty string, so the procedure receives no extra
        ' filter.
        Return StrCond
    End Function
End Class
End Namespace
