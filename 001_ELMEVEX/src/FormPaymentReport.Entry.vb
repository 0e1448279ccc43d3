' Fills one register grid with the vouchers a stored procedure returns for the chosen dates,
' company, ledger and cheque number, and can pass those same rows to an RDLC viewer. The form's
' Tag chooses receipt or payment: the caption, tab, procedure, grid and report file all switch on
' IsReceipt. ButtonShowReport_Click fills Report and BtPrint_Click reads it. Print runs the search
' first when Report is empty, and Cancel empties it.
Namespace ELMEVEX
Partial Public Class FormPaymentReport

    ' Receipt register (Tag "ReceiptRegisterReport", grid GrdDtl) or payment register (Tag "PaymentRegisterReport", grid
    ' GridDetails): the saved vouchers of a date range, optionally of one ledger / cheque no, from
    ' USP_ReceiptRegister_Report / USP_PaymentRegister_Report; Print hands the same rows to the report viewer.
    Private Report As DataTable

    ''' <summary>
    ''' CStr of a missing Tag gives an empty string, so any Tag other than the exact receipt text,
    ''' including none, opens the payment register.
    ''' </summary>
    Private ReadOnly Property IsReceipt() As Boolean
        Get
            Return CStr(Me.Tag) = "ReceiptRegisterReport"
        End Get
    End Property

    Private Sub FormPaymentReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelCaption.Text = IIf(IsReceipt, "Accounts - > Receipt Register", "Accounts - > Payment Register")
        TabControlReport.SelectedTab = IIf(IsReceipt, TabPageReceipt, TabPagePayment)
        TextBoxCompany.Text = gblCompDet.Company
        ' Index 0 is blank so each caption's index equals its 1-based grid column.
        Dim Caps() As String = {"", "Voucher No", "Voucher Date", "Ledger", "Bill No", "Bill Amount", "Voucher Amount", "Bank", "Cheque No", "Cheque Date", "Remarks"}
        For Each Grid As AxFPSpreadADO.AxfpSpread In New AxFPSpreadADO.AxfpSpread() {GridDetails, GrdDtl}
            Grid.MaxCols = COLRemark : Grid.MaxRows = 0
            For i As Integer = 1 To COLRemark
                Grid.SetText(i, 0, Caps(i))
            Next
        Next
        ' Setting the index raises SelectedIndexChanged, so the pickers get their first range
        ' here.
        ComboBoxDateType.SelectedIndex = 0
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        ' Any other choice keeps the dates the pickers already hold, and only Custom lets the To
        ' date be edited.
        Select Case ComboBoxDateType.Text
            Case "Month to Date"
                DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1) : DateTimePickerToDate.Value = Today
            Case "Year to Date - Current"
                ' The year starts on 1 April. In months 1 to 3 that falls in the previous calendar
                ' year (month 2 gives Year - 1), and from month 4 on it falls in the current year.
                DateTimePickerFromDate.Value = New Date(Today.Year - IIf(Today.Month < 4, 1, 0), 4, 1) : DateTimePickerToDate.Value = Today
        End Select
        DateTimePickerToDate.Enabled = (ComboBoxDateType.Text = "Custom")
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' With "On" a single day is reported: the From date is sent as both ends of the range.
        Dim ToDate As Date = IIf(ComboBoxDateType.Text = "On", DateTimePickerFromDate.Value, DateTimePickerToDate.Value)
        Dim Params As New List(Of WovenServ.SqlParameter)
        ' Every value goes as a string, with dates as yyyy-MM-dd. Blank ledger and cheque texts
        ' are sent as empty strings.
        For Each P As String() In New String()() {New String() {"@FromDate", Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")}, New String() {"@ToDate", Format(ToDate, "yyyy-MM-dd")},
                                                   New String() {"@Company_Id", gblCompId}, New String() {"@Ledger", Trim(TextBoxCustomer.Text)}, New String() {"@ChequeNo", Trim(tbChequeno.Text)}}
            Params.Add(New WovenServ.SqlParameter With {.ParameterName = P(0), .DbType = WovenServ.DbType.String, .Value = P(1)})
        Next
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(IIf(IsReceipt, "USP_ReceiptRegister_Report", "USP_PaymentRegister_Report"), Params.ToArray()).OuterXml, "")
        Dim Grid As AxFPSpreadADO.AxfpSpread = IIf(IsReceipt, GrdDtl, GridDetails)
        ' The grid and Report are cleared before the empty check, so a search that finds no rows
        ' leaves nothing for Print to reuse.
        Grid.MaxRows = 0
        Report = Nothing
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("No Record Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Report = Ds.Tables(0)
        For Each Row As DataRow In Report.Rows
            Grid.MaxRows += 1
            For i As Integer = 1 To COLRemark
                ' Grid column i takes the table's column i - 1, so the procedure's column order
                ' must follow the captions. Appending "" turns DBNull into an empty cell.
                Grid.SetText(i, Grid.MaxRows, Row(i - 1) & "")
            Next
        Next
    End Sub

    Private Sub BtPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtPrint.Click
        ' If the search run here still finds nothing, Print stops after the No Record Found
        ' message.
        If Report Is Nothing Then ButtonShowReport_Click(sender, e)
        If Report Is Nothing Then Exit Sub
        Dim Name As String = IIf(IsReceipt, "ReceiptRegister", "PaymentRegister")
        Dim Viewer As New frmRDLCReportViewer
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\" & Name & ".rdlc"
        ' The data source name, e.g. ReceiptRegister_USP_ReceiptRegister_Report, must match the
        ' dataset name inside the .rdlc file.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(Name & "_USP_" & Name & "_Report", Report))
        Dim CompanyName As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "CompanyName"}
        CompanyName.Values.Add(gblCompDet.Company)
        Viewer.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {CompanyName})
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Dropping Report makes the next Print search again rather than print the old rows.
        TextBoxCustomer.Text = "" : tbChequeno.Text = "" : Report = Nothing
        GridDetails.MaxRows = 0 : GrdDtl.MaxRows = 0
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub FormPaymentReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>As the sibling report screens: the login company's address, until a report reads the company header.</summary>
    Private Sub FormPaymentReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormPaymentReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>A minimized window takes the tool-window border; restored, the sizable one.</summary>
    Private Sub FormPaymentReport_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

End Class
End Namespace
