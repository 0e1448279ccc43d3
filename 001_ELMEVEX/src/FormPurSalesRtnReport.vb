' Runs three customer reports (payment receipt details, outstanding receipts and statement of
' account). Each one calls a stored procedure through WovenService, turns the returned XML into a
' DataSet with modCommon.GetDataSet, and shows the first table in a new frmRDLCReportViewer
' window. Each report also fetches the company header for the id in TextBoxCompany.Tag, and the
' joined address is kept in companyAddress for the CompanyAddress parameter. The filters come from
' the customer id in TextBoxSupplier.Tag, the two date pickers and ComboBoxDateType. Condition
' builds filter text for two of the reports and stores it in the shared StrCond field. A missing
' DataSet, no tables or no rows shows "Records Not Found" and stops before a viewer opens.
Imports System.Runtime.InteropServices.Marshal
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports ELMEVEX.WovenServ
Imports Microsoft.Reporting.WinForms

Namespace ELMEVEX
Partial Public Class FormPurSalesRtnReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Condition empties this field on every call, so it only holds the filter text of the most
    ''' recent report.
    ''' </summary>
    Dim StrCond As String
    ''' <summary>
    ''' Each report method sets this from the company header row just before it builds its
    ''' parameters. A report that stops early leaves the previous value in place.
    ''' </summary>
    Dim companyAddress As String
    ''' <summary>
    ''' Tag holds the customer id and is read with Val, so a blank or non-numeric Tag counts as 0,
    ''' meaning no customer is chosen. Text is the customer name used in headings.
    ''' </summary>
    Friend WithEvents TextBoxSupplier As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Only index 1 is tested: it narrows every filter and heading to the from date alone. Any
    ''' other index uses the from-to range.
    ''' </summary>
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox

#Region "Payment Receipt Details"
#Region "Add"
    ''' <summary>
    ''' Lists payment receipts matching Condition("PaymentReceiptDetails") and replaces each row's
    ''' SalesBillNo before binding. Every exception, including one rethrown by the bill number
    ''' lookup, ends in a message box here rather than reaching the caller.
    ''' </summary>
    Private Function PaymentReceiptDetails_Report()
        Dim XmlDoc As New System.Xml.XmlDocument
        Dim Res As String
        Dim WovenServ As New ELMEVEX.WovenServ.WovenService
        Dim Param(0) As SqlParameter
        Dim ds As New DataSet
        Try
            Dim p As New SqlParameter
            Dim p1 As New SqlParameter
            Dim ds1 As New DataSet

            p1.ParameterName = "@Company_Id"
            p1.DbType = DbType.Int64
            p1.Value = Val(TextBoxCompany.Tag)
            Param = {p1}
            ' The header procedure gets only @Company_Id, and only its first row is read.
            Res = WovenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            ds1 = ELMEVEX.modCommon.GetDataSet(Res)
            ' The three checks work in order: a null DataSet, a DataSet with no tables and a table
            ' with no rows each show the same message and leave the function.
            If ds1 Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds1.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            ' For example, Address1 "A", Address2 "B", City "C" and Zip_Code "100" give "A,B,C -
            ' 100".
            companyAddress = Trim(ds1.Tables(0).Rows(0)("Address1")) + "," + Trim(ds1.Tables(0).Rows(0)("Address2")) + "," + Trim(ds1.Tables(0).Rows(0)("City")) + " - " + Trim(ds1.Tables(0).Rows(0)("Zip_Code"))

            p.ParameterName = "@StrCond"
            p.DbType = DbType.String
            p.Value = Condition("PaymentReceiptDetails")
            ' The receipt procedure gets the filter text plus the same p1 company id used in the
            ' header call.
            Param = {p, p1}
            Res = WovenServ.FillDatasetFromProcedure("USP_Payment_Receipt_Details_Report", Param).OuterXml
            ds = ELMEVEX.modCommon.GetDataSet(Res)
            If ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            Dim i As Integer
            ' Each row triggers its own call to RetSalesBillNo_PaymentReceiptDetails_Report, and
            ' each call makes a separate service request, so the cost grows with the row count.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                ' The lookup can return Nothing when its fetch is empty; Trim turns that into an
                ' empty string, so the column is still written.
                ds.Tables(0).Rows(i)("SalesBillNo") = Trim(RetSalesBillNo_PaymentReceiptDetails_Report(Val(ds.Tables(0).Rows(i)("Payment_Receipt_Id"))))
            Next
            ' Marks the edited rows as unchanged before the table is handed to the viewer.
            ds.AcceptChanges()
            Dim FrmRdlc As New frmRDLCReportViewer
            Dim sPath As String
            ' The layout file is read from an RDLC folder under the startup path, so it has to be
            ' deployed next to the executable.
            sPath = Application.StartupPath & "\RDLC\" & "PaymentReceiptDetails.rdlc"
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = sPath

            Dim ReportParameter1 As New ReportParameter
            ReportParameter1.Name = "CompanyName"
            ReportParameter1.Values.Add(Trim(TextBoxCompany.Text))
            Dim ReportParameter2 As New ReportParameter
            ReportParameter2.Name = "CompanyAddress"
            ReportParameter2.Values.Add(Trim(companyAddress))
            Dim ReportParameter3 As New ReportParameter
            ReportParameter3.Name = "ReportHeading"
            ' With index 1 the heading repeats the from date as the end date, matching the
            ' single-day filter in Condition.
            ReportParameter3.Values.Add("Payment Receipt Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Dim ReportParameter4 As New ReportParameter
            ReportParameter4.Name = "CustomerName"
            ' When no customer is chosen, the parameter is given a single space, so it still has a
            ' value.
            If Val(TextBoxSupplier.Tag) = 0 Then ReportParameter4.Values.Add(" ") Else ReportParameter4.Values.Add(" For the Customer : " & Trim(TextBoxSupplier.Text))
            Dim reportParameters As New List(Of ReportParameter)

            reportParameters.Add(ReportParameter1)
            reportParameters.Add(ReportParameter2)
            reportParameters.Add(ReportParameter3)
            reportParameters.Add(ReportParameter4)

            ' The data source name has to match the dataset name defined in the .rdlc, or the
            ' report cannot bind the table.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Payment_Receipt_Details_USP_Payment_Receipt_Details_Report", ds.Tables(0)))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(reportParameters)
            FrmRdlc.ShowInTaskbar = True
            FrmRdlc.ReportViewer1.ZoomMode = ZoomMode.Percent
            FrmRdlc.ReportViewer1.ZoomPercent = 100
            FrmRdlc.ReportViewer1.RefreshReport()
            ' Show is modeless, so each run opens another independent viewer window.
            FrmRdlc.Show()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Returns the sales bill numbers settled by one payment receipt, joined by commas. It returns
    ''' Nothing after a message box if the fetch yields no rows; an exception is passed to the caller.
    ''' </summary>
    Private Function RetSalesBillNo_PaymentReceiptDetails_Report(ByVal PaymentReceiptId As Integer) As String
        Dim XmlDoc As New System.Xml.XmlDocument
        Dim Res As String
        Dim WovenServ As New ELMEVEX.WovenServ.WovenService
        Dim Param(0) As SqlParameter
        Dim ds As New DataSet
        Dim DR() As DataRow
        Dim RetStr As String

        Try
            Dim p As New SqlParameter
            RetStr = ""
            p.ParameterName = "@StrCond"
            p.DbType = DbType.String
            ' The query uses the same report filter as the caller and not the receipt id, so it
            ' returns bill numbers for every matching receipt; the id is applied afterwards in
            ' memory.
            p.Value = Condition("PaymentReceiptDetails")
            Param = {p}
            Res = WovenServ.FillDatasetFromProcedure("USP_RetSalesBillNo_PaymentReceiptDetails_Report", Param).OuterXml
            ds = ELMEVEX.modCommon.GetDataSet(Res)
            If ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            ' DataTable.Select keeps only the rows whose Payment_Receipt_Id equals the requested
            ' id.
            DR = ds.Tables(0).Select(" Payment_Receipt_Id ='" & Val(PaymentReceiptId) & "'")
            Dim i As Integer
            For i = 0 To DR.Length - 1
                ' Each bill number is followed by a comma, so bills "S1" and "S2" build "S1,S2,".
                RetStr = RetStr + Trim(DR(i)("SalesBillNo")) + ","
            Next
            ' Cuts the last comma to give "S1,S2". With no matching rows RetStr stays empty and is
            ' returned as an empty string.
            If RetStr.Length > 0 Then RetStr = Strings.Left(RetStr, RetStr.Length - 1)
            Return RetStr

        Catch ex As Exception
            ' The exception goes back to PaymentReceiptDetails_Report, whose handler shows it and
            ' abandons the whole report.
            Throw

        End Try
    End Function
#End Region
#End Region
#Region "Customer Outstanding Report"

#Region "Add"
    ''' <summary>
    ''' Follows the same sequence as the payment receipt report, but with the
    ''' CustomerOutstandingReceipts filter. The table is bound exactly as the procedure returns it,
    ''' with no per-row changes.
    ''' </summary>
    Private Function CustomerOutstanding_Report()
        Dim XmlDoc As New System.Xml.XmlDocument
        Dim Res As String
        Dim WovenServ As New ELMEVEX.WovenServ.WovenService
        Dim Param(0) As SqlParameter
        Dim ds As New DataSet
        Try
            Dim p As New SqlParameter
            Dim p1 As New SqlParameter
            Dim ds1 As New DataSet

            p1.ParameterName = "@Company_Id"
            p1.DbType = DbType.Int64
            p1.Value = Val(TextBoxCompany.Tag)
            Param = {p1}
            Res = WovenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            ds1 = ELMEVEX.modCommon.GetDataSet(Res)
            If ds1 Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds1.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            companyAddress = Trim(ds1.Tables(0).Rows(0)("Address1")) + "," + Trim(ds1.Tables(0).Rows(0)("Address2")) + "," + Trim(ds1.Tables(0).Rows(0)("City")) + " - " + Trim(ds1.Tables(0).Rows(0)("Zip_Code"))
            p.ParameterName = "@StrCond"
            p.DbType = DbType.String
            ' This filter text also ends with an order by clause, so it sets the row order as well
            ' as the selection.
            p.Value = Condition("CustomerOutstandingReceipts")
            Param = {p, p1}
            Res = WovenServ.FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report ", Param).OuterXml
            ds = ELMEVEX.modCommon.GetDataSet(Res)
            If ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            Dim FrmRdlc As New frmRDLCReportViewer
            Dim sPath As String
            sPath = Application.StartupPath & "\RDLC\" & "SalesOutstandingReceiptsReport.rdlc"
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = sPath

            Dim ReportParameter1 As New ReportParameter
            ReportParameter1.Name = "CompanyName"
            ReportParameter1.Values.Add(Trim(TextBoxCompany.Text))
            Dim ReportParameter2 As New ReportParameter
            ReportParameter2.Name = "CompanyAddress"
            ReportParameter2.Values.Add(Trim(companyAddress))
            Dim ReportParameter3 As New ReportParameter
            ReportParameter3.Name = "ReportHeading"
            ReportParameter3.Values.Add("Outstanding Receipts Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Dim ReportParameter4 As New ReportParameter
            ReportParameter4.Name = "CustomerName"
            If Val(TextBoxSupplier.Tag) = 0 Then ReportParameter4.Values.Add(" ") Else ReportParameter4.Values.Add(" For the Customer :" & Trim(TextBoxSupplier.Text))
            Dim reportParameters As New List(Of ReportParameter)

            reportParameters.Add(ReportParameter1)
            reportParameters.Add(ReportParameter2)
            reportParameters.Add(ReportParameter3)
            reportParameters.Add(ReportParameter4)

            ' This name has to match the dataset defined in SalesOutstandingReceiptsReport.rdlc.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("Sales_OutstandingReceipts_Report_USP_Sales_Outstanding_Receipt_Report", ds.Tables(0)))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(reportParameters)
            FrmRdlc.ShowInTaskbar = True
            FrmRdlc.ReportViewer1.ZoomMode = ZoomMode.Percent
            FrmRdlc.ReportViewer1.ZoomPercent = 100
            FrmRdlc.ReportViewer1.RefreshReport()
            FrmRdlc.Show()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function
#End Region
#End Region

#Region "Statement Of Account For The Customer"
#Region "Add"
    ''' <summary>
    ''' Unlike the other two reports, this one requires a chosen customer. It passes the customer
    ''' id, type and dates as separate parameters instead of a Condition string, and the company id
    ''' goes only to the header call.
    ''' </summary>
    Private Function CustomerStatementAccount()
        Dim XmlDoc As New System.Xml.XmlDocument
        Dim Res As String
        Dim WovenServ As New ELMEVEX.WovenServ.WovenService
        Dim Param(0) As SqlParameter
        Dim ds As New DataSet
        Try
            ' A blank Tag gives 0 here, so without a chosen customer it returns focus to
            ' TextBoxSupplier before any service call is made.
            If Val(TextBoxSupplier.Tag) = 0 Then
                MsgBox(TBSMODCommon.Global_SelectCustomer_Message, MsgBoxStyle.Critical, Text)
                TextBoxSupplier.Focus()
                Exit Function
            End If
            Dim p As New SqlParameter
            Dim p1 As New SqlParameter
            Dim FDt As New SqlParameter
            Dim TDt As New SqlParameter
            Dim p2 As New SqlParameter
            Dim ds1 As New DataSet

            p1.ParameterName = "@Company_Id"
            p1.DbType = DbType.Int64
            p1.Value = Val(TextBoxCompany.Tag)
            Param = {p1}
            Res = WovenServ.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Param).OuterXml
            ds1 = ELMEVEX.modCommon.GetDataSet(Res)
            If ds1 Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds1.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds1.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            companyAddress = Trim(ds1.Tables(0).Rows(0)("Address1")) + "," + Trim(ds1.Tables(0).Rows(0)("Address2")) + "," + Trim(ds1.Tables(0).Rows(0)("City")) + " - " + Trim(ds1.Tables(0).Rows(0)("Zip_Code"))

            p.ParameterName = "@Customer_Id"
            p.DbType = DbType.Int64
            p.Value = Val(TextBoxSupplier.Tag)

            p2.ParameterName = "@Type"
            p2.DbType = DbType.String
            ' @Type takes CommonMessages.ReportType, while Condition reads an unqualified
            ' ReportType for the other two reports.
            p2.Value = Trim(CommonMessages.ReportType)

            FDt.ParameterName = "@FromDt"
            FDt.DbType = DbType.String
            ' Dates are sent as strings built by DtToYMD, not as date values.
            FDt.Value = Trim(DtToYMD(DateTimePickerFromDate.Value))

            TDt.ParameterName = "@ToDt"
            TDt.DbType = DbType.String
            ' With ComboBoxDateType index 1 the to date is the from date, matching the heading
            ' below.
            TDt.Value = Trim(DtToYMD(If(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)))

            ' Four parameters are sent, and @Company_Id is not one of them.
            Param = {p, p2, FDt, TDt}
            Res = WovenServ.FillDatasetFromProcedure("USP_StatementOfAccount_Customer_Report", Param).OuterXml
            ds = ELMEVEX.modCommon.GetDataSet(Res)
            If ds Is Nothing Then MsgBox("Records Not Found") : Exit Function
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Function
            Dim FrmRdlc As New frmRDLCReportViewer
            Dim sPath As String
            sPath = Application.StartupPath & "\RDLC\" & "StatementOfAccountForTheCustomerReport.rdlc"
            FrmRdlc.ReportViewer1.LocalReport.ReportPath = sPath

            Dim ReportParameter1 As New ReportParameter
            ReportParameter1.Name = "CompanyName"
            ' The company name and the address both come from the company selected in
            ' TextBoxCompany.
            ReportParameter1.Values.Add(Trim(TextBoxCompany.Text))
            Dim ReportParameter2 As New ReportParameter
            ReportParameter2.Name = "CompanyAddress"
            ReportParameter2.Values.Add(Trim(companyAddress))
            Dim ReportParameter3 As New ReportParameter
            ReportParameter3.Name = "ReportHeading"
            ' Here the customer name goes into the heading and the range goes into a separate
            ' "date" parameter, so this layout expects a different parameter set from the other
            ' two.
            ReportParameter3.Values.Add("Statement of Account For The Customer : " & Trim(TextBoxSupplier.Text))
            Dim ReportParameter4 As New ReportParameter
            ReportParameter4.Name = "date"
            ReportParameter4.Values.Add(" Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Dim reportParameters As New List(Of ReportParameter)

            reportParameters.Add(ReportParameter1)
            reportParameters.Add(ReportParameter2)
            reportParameters.Add(ReportParameter3)
            reportParameters.Add(ReportParameter4)

            ' This name has to match the dataset defined in
            ' StatementOfAccountForTheCustomerReport.rdlc.
            FrmRdlc.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("StatementOfAccount_For_TheCustomer_USP_StatementOfAccount_Customer_Report", ds.Tables(0)))
            FrmRdlc.ReportViewer1.LocalReport.SetParameters(reportParameters)
            FrmRdlc.ShowInTaskbar = True
            FrmRdlc.ReportViewer1.ZoomMode = ZoomMode.Percent
            FrmRdlc.ReportViewer1.ZoomPercent = 100
            FrmRdlc.ReportViewer1.RefreshReport()
            FrmRdlc.Show()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Function
#End Region
#End Region


    ''' <summary>
    ''' Builds the filter text the report procedures append to their WHERE. Every clause starts
    ''' with " and"; the customer is the one picked in TextBoxSupplier.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' Clearing StrCond first keeps text from an earlier report from carrying over.
        StrCond = ""
        Select Case RptName
            Case "CustomerOutstandingReceipts"
                ' The customer clause is added only for a nonzero id; for example, id 42 gives "
                ' and SBH.Customer_Id = 42".
                If Val(TextBoxSupplier.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxSupplier.Tag)
                ' The type clause is always added, with its value in single quotes.
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' Because the text ends with order by, nothing can be appended to it as a further
                ' filter.
                StrCond = StrCond & " order by CM.Customer_Name,SBH.Sales_Bill_No "
            ' The receipt filter ends after the date clause and has no order by.
            Case "PaymentReceiptDetails"
                If Val(TextBoxSupplier.Tag) <> 0 Then StrCond = " and PRH.Customer_Id = " & Val(TextBoxSupplier.Tag)
                StrCond = StrCond & " and PRH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  PRH.Payment_Receipt_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
        End Select
        ' Any other RptName matches no case and returns an empty string.
        Return StrCond
    End Function
End Class
End Namespace
