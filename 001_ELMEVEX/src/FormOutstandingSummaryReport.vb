' Runs one of three supplier reports, chosen by the form's Tag: purchase bills still to pay,
' payables summed per supplier, or item receipts. The Tag decides the caption, the grid columns,
' the procedure, which result table is read, and the RDLC file with its data source name. Load and
' Print both call GetReportData, which returns Nothing after its own message when there is nothing
' to show. The date type combo controls which pickers are used, and "On" sends the From date as
' both ends. The supplier and company boxes hold ids in Tag, and companyAddress is refreshed on
' each activation for printing.
Namespace ELMEVEX
''' <summary>
''' Supplier reports, the Tag picks which: "SupplierOutstandingPayments" (Outstanding Payment: the purchase bills still
''' to pay), "SupplierOutstandingSummary" (Payable: the same summed per supplier) and "PurchaseReceipt" (Item Receipt
''' Report: the item receipts). Load fills the grid, Print hands the same rows to the report viewer.
''' </summary>
Public Class FormOutstandingSummaryReport
    ''' <summary>
    ''' Rebuilt from the login company's details on every Activated, not from TextBoxCompany, and
    ''' read only by PrintReport.
    ''' </summary>
    Private companyAddress As String

    ''' <summary>
    ''' Shared by Load and Clear. It relies on the Tag already being set, because ClearGrid picks
    ''' its columns from it.
    ''' </summary>
    Private Sub Init()
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        ' Selecting index 0 raises SelectedIndexChanged, which turns both date pickers back on.
        ComboBoxDateType.SelectedIndex = 0
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        ClearGrid()
        TextBoxSupplier.Focus()
    End Sub

    ''' <summary>The grid's columns for the Tag: caption, the data column each shows and "N" for an amount; the last one is totalled.</summary>
    Private Function Columns() As String()()
        ' Any Tag not matched below, "SupplierOutstandingPayments" included, takes the bill-wise
        ' column list. Unlike the transfer form, the caption comes first and the data column
        ' second.
        Select Case Me.Tag
            Case "PurchaseReceipt"
                Return {New String() {"Supplier Name", "Supplier_Name"}, New String() {"IR No", "PO_Receipt_No"}, New String() {"IR Date", "PO_Receipt_Date"},
                        New String() {"DC No", "DC_No"}, New String() {"Total Amount", "Total_Amount", "N"}, New String() {"Billed Amount", "Update_Bill_Amount", "N"},
                        New String() {"Net Amount", "Net_Amount", "N"}}
            ' Four columns, so the total box sums Balance_Amount; for receipts it sums Net_Amount.
            Case "SupplierOutstandingSummary"
                Return {New String() {"Supplier Name", "Supplier_Name"}, New String() {"Bill Amount", "Amount", "N"}, New String() {"Paid Amount", "Already_Paid_Amount", "N"},
                        New String() {"Balance Amount", "Balance_Amount", "N"}}
            Case Else
                Return {New String() {"Supplier Name", "Supplier_Name"}, New String() {"Bill No", "PO_Receipt_No"}, New String() {"Bill Date", "PO_Receipt_Date"},
                        New String() {"Bill Amount", "Amount", "N"}, New String() {"Paid Amount", "Already_Paid_Amount", "N"}, New String() {"Balance Amount", "Balance_Amount", "N"}}
        End Select
    End Function

    ''' <summary>
    ''' Writes the Tag's headings in row 0 and empties the total, so a failed Load never leaves
    ''' figures from an earlier run.
    ''' </summary>
    Private Sub ClearGrid()
        Dim Cols = Columns()
        With GridOutstanding
            ' Rows go to 0 before the column count changes, which wipes any loaded data.
            .MaxRows = 0
            .MaxCols = Cols.Length
            For i As Integer = 0 To Cols.Length - 1
                .SetText(i + 1, 0, Cols(i)(0))
            Next
            ' Leaves 13 blank rows under the headings until LoadGrid replaces the count.
            .MaxRows = 13
        End With
        TextBoxTotal.Text = ""
    End Sub

    ''' <summary>
    ''' Builds one procedure parameter for the service call; the value is passed as given.
    ''' </summary>
    Private Function Param(ByVal Name As String, ByVal Type As WovenServ.DbType, ByVal Value As Object) As WovenServ.SqlParameter
        Dim Prm As New WovenServ.SqlParameter
        Prm.ParameterName = Name
        Prm.DbType = Type
        Prm.Value = Value
        Return Prm
    End Function

    ''' <summary>
    ''' The rows of the Tag's report for the company, supplier (none: all) and dates on screen; Nothing, after the
    ''' message, when there are none. The "On" date type reads the From date alone.
    ''' </summary>
    Private Function GetReportData() As DataTable
        Try
            ' For "On" (index 1) the To end is the From date; from 5 May to 20 May becomes 5 May
            ' to 5 May, a single day.
            Dim ToDate As Date = IIf(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)
            ' No chosen supplier leaves Tag "", which Val sends as 0.
            Dim prmArr() As WovenServ.SqlParameter = {Param("@Company_Id", WovenServ.DbType.Int64, Val(TextBoxCompany.Tag)),
                Param("@Supplier_Id", WovenServ.DbType.Int64, Val(TextBoxSupplier.Tag)),
                Param("@FromDate", WovenServ.DbType.String, DtToYMD(DateTimePickerFromDate.Value)), Param("@ToDate", WovenServ.DbType.String, DtToYMD(ToDate))}
            ' Both outstanding reports use one procedure and differ only in which result table is
            ' read.
            Dim Procedure As String = IIf(Me.Tag = "PurchaseReceipt", "USP_Purchase_Receipt_Report", "USP_Outstanding_PurchaseBillPayment_Report")
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(Procedure, prmArr).OuterXml, "")
            ' The payable summary is the procedure's second table, one row per supplier.
            Dim TableName As String = IIf(Me.Tag = "SupplierOutstandingSummary", "Table1", "Table")
            ' DataSet.Tables(name) gives Nothing for a missing table, so the name is checked
            ' before Rows is touched.
            If Ds Is Nothing OrElse Ds.Tables(TableName) Is Nothing OrElse Ds.Tables(TableName).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Return Nothing
            End If
            Return Ds.Tables(TableName)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>One grid row per data row; the last column's sum goes in the total box.</summary>
    Private Sub LoadGrid()
        ' Clearing first means a fetch that returns Nothing leaves only the headings, 13 blank
        ' rows and an empty total.
        ClearGrid()
        Dim Table = GetReportData()
        If Table Is Nothing Then Exit Sub
        Dim Cols = Columns()
        Dim Total As Decimal = 0
        With GridOutstanding
            .MaxRows = Table.Rows.Count
            For i As Integer = 0 To Table.Rows.Count - 1
                For c As Integer = 0 To Cols.Length - 1
                    .Row = i + 1
                    .Col = c + 1
                    If Cols(c).Length > 2 Then
                        ' Amount cells get two decimals without separators and are aligned right;
                        ' other cells are trimmed text.
                        .Text = Format(Val(Table.Rows(i).Item(Cols(c)(1))), "0.00")
                        .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    Else
                        .Text = Trim(Table.Rows(i).Item(Cols(c)(1)).ToString)
                    End If
                Next
                ' Sums the last column's raw values, whatever the Tag.
                Total += Val(Table.Rows(i).Item(Cols(Cols.Length - 1)(1)))
            Next
        End With
        ' The total gets thousands separators; a sum of 1234.5 shows as "1,234.50".
        TextBoxTotal.Text = Format(Total, "#,##0.00")
    End Sub

    ''' <summary>Opens the Tag's report in the viewer with the same rows the grid loads.</summary>
    Private Sub PrintReport()
        Try
            Dim Table = GetReportData()
            If Table Is Nothing Then Exit Sub
            Dim frmRviewer As New frmRDLCReportViewer
            Dim Report As String, DataSourceName As String
            ' Both outstanding Tags share one data source name but load different RDLC files, so
            ' each file's dataset must carry that name.
            Select Case Me.Tag
                Case "PurchaseReceipt"
                    Report = "PurchaseReceiptReport.rdlc"
                    DataSourceName = "Purchase_Receipt_Report_USP_Purchase_Receipt_Report"
                Case "SupplierOutstandingSummary"
                    Report = "PurchaseOutstandingPaymentsSummaryReport.rdlc"
                    DataSourceName = "Purchase_OutstandingPayments_Report_USP_Outstanding_PurchaseBillPayment_Report"
                Case Else
                    Report = "PurchaseOutstandingPaymentsReport.rdlc"
                    DataSourceName = "Purchase_OutstandingPayments_Report_USP_Outstanding_PurchaseBillPayment_Report"
            End Select
            frmRviewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath() & "\RDLC\" & Report
            Dim UserParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' The heading's end date repeats the From date for "On", matching what GetReportData
            ' sent. With no supplier, SupplierName is a single space.
            For Each Pair In {New String() {"CompanyName", Trim(TextBoxCompany.Text)}, New String() {"CompanyAddress", Trim(companyAddress)},
                              New String() {"ReportHeading", Trim(LabelCaption.Text) & " Between " & Trim(DateTimePickerFromDate.Text) & " and " &
                                            IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text))},
                              New String() {"SupplierName", IIf(Val(TextBoxSupplier.Tag) = 0, " ", " For the Supplier : " & Trim(TextBoxSupplier.Text))}}
                Dim rparam As New Microsoft.Reporting.WinForms.ReportParameter()
                rparam.Name = Pair(0)
                rparam.Values.Add(Pair(1))
                UserParam.Add(rparam)
            Next
            frmRviewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(DataSourceName, Table))
            frmRviewer.ReportViewer1.LocalReport.SetParameters(UserParam)
            ' Fits the page width to the viewer.
            frmRviewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frmRviewer.ReportViewer1.RefreshReport()
            frmRviewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers only active ledgers in the Sundry Creditors group that belong to the current company or are marked
    ''' common. The chosen id goes in Tag, which the reports read.
    ''' </summary>
    Private Sub Supplier_Help()
        Try
            ' The company filter uses gblCompId rather than TextBoxCompany.Tag, so suppliers come
            ' from the login company or are marked Common. Ret is True only when one is chosen.
            Dim Response As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxSupplier.Text),
                " and tc.Active = 'Y' and GroupName = 'Sundry Creditors' and (Company_Id =" & Val(gblCompId) & " or Common=1) ", "")
            If Response.Ret = True Then
                TextBoxSupplier.Text = Trim(Response.Customer_Name)
                TextBoxSupplier.Tag = Val(Response.Customer_Id)
            End If
        Catch ex As Exception
            ' A failed lookup only warns; the supplier box keeps whatever it held.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub FormOutstandingSummaryReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The address reads "Addr1,Addr2,Addr3Area,City-Pincode"; Addr3 and Area are joined with
        ' no separator between them.
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," &
                         Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormOutstandingSummaryReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption set here also becomes the form title and starts the printed heading.
        Select Case Me.Tag
            Case "PurchaseReceipt" : LabelCaption.Text = "Item Receipt Report"
            Case "SupplierOutstandingSummary" : LabelCaption.Text = "Supplier Outstanding Summary"
            Case Else : LabelCaption.Text = "Outstanding Payments"
        End Select
        Text = LabelCaption.Text
        ' Called after the caption so the grid headings for this Tag are written during load.
        Init()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        LoadGrid()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        PrintReport()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub LabelSupplierName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplierName.Click
        Supplier_Help()
    End Sub

    Private Sub TextBoxSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        ' F2 and Enter both open the supplier lookup, the same one the label click opens.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Supplier_Help()
    End Sub

    ''' <summary>Clearing the text also clears the stored id, so no stale supplier keeps filtering.</summary>
    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        If Len(TextBoxSupplier.Text) = 0 Then TextBoxSupplier.Tag = ""
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        ' Only active companies are offered. The pick sets the id GetReportData sends, while
        ' supplier lookups stay on the login company.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    ''' <summary>
    ''' 0 Custom: both dates editable. 1 On: only From is used. 2 Month to date: From is the 1st of this month.
    ''' 3 Year to date: From is 1 January.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        ' From stays editable for Custom and On. To is disabled only for On, because GetReportData
        ' ignores it then.
        DateTimePickerFromDate.Enabled = ComboBoxDateType.SelectedIndex <= 1
        DateTimePickerToDate.Enabled = ComboBoxDateType.SelectedIndex <> 1
        Select Case ComboBoxDateType.SelectedIndex
            ' The pickers are not locked for index 2 or 3; any day in March under Month to date
            ' sets From to 1 March, and To keeps its value and stays editable.
            Case 2 : DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            Case 3 : DateTimePickerFromDate.Value = New Date(Today.Year, 1, 1)
        End Select
    End Sub

    Private Sub FormOutstandingSummaryReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which runs the FormClosing handler below.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormOutstandingSummaryReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
