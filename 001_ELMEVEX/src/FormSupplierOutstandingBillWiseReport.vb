' Lists purchase bills that still have money owing for the filters on screen, either in the spread
' grid or in an RDLC report. LoadGrid and PrintReport each call GetBills afresh, so each one
' reflects the filters at the moment of its own click, not the other's. The supplier and company
' boxes keep their picked ids in Tag, and Val turns an empty supplier Tag into 0 before it reaches
' the procedure. The date-type combo decides which pickers can be edited. For its "On" entry, it
' also makes the From date stand in for the To date in both the query and the report heading.
Namespace ELMEVEX
''' <summary>
''' Supplier Outstanding Bill Wise (Tag "SupOutBillWise"): each purchase bill of the company, supplier (none: all) and
''' dates on screen with a balance still to pay, its days since the bill on the To date (at least the delay days when
''' given), what was paid and what is left. Load fills the grid, Print hands the same rows to the report viewer.
''' </summary>
Public Class FormSupplierOutstandingBillWiseReport
    ''' <summary>
    ''' Company address line for the report header. It is rebuilt from the session globals in
    ''' gblCompDet on every activation, and PrintReport reads it as it is, so it follows those
    ''' globals rather than the company picked in the company box.
    ''' </summary>
    Private companyAddress As String
    ''' <summary>Spread column indexes start at 1.</summary>
    Private Const ColSupplierName As Integer = 1
    Private Const ColBillNo As Integer = 2
    Private Const ColBillDate As Integer = 3
    Private Const ColInvoiceNo As Integer = 4
    Private Const ColDays As Integer = 5
    Private Const ColBillAmount As Integer = 6
    Private Const ColPaidAmount As Integer = 7
    ''' <summary>
    ''' ColBalance doubles as the column count in clearGrid, so a column added after it also needs
    ''' MaxCols and the caption array there changed.
    ''' </summary>
    Private Const ColBalance As Integer = 8

    Private Sub Init()
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        TextBoxdelaydays.Text = ""
        ' Index 0 is Custom, which leaves both pickers editable. Changing the index raises
        ' SelectedIndexChanged, which applies that picker state.
        ComboBoxDateType.SelectedIndex = 0
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The company id lives in Tag and is what GetBills sends; the text is only shown and
        ' printed.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        clearGrid()
        TextBoxSupplier.Focus()
    End Sub

    Private Sub clearGrid()
        With GridDetails
            ' Setting MaxRows to 0 first drops every old row before the captions are written on
            ' header row 0.
            .MaxRows = 0
            .MaxCols = ColBalance
            Dim Captions() As String = {"Supplier Name", "Bill No", "Bill Date", "Supplier Inv No", "Days", "Bill Amount", "Paid Amount", "Balance Amount"}
            For c As Integer = ColSupplierName To ColBalance
                ' Captions is zero-based while grid columns start at 1, hence c - 1: column 1 gets
                ' "Supplier Name" and column 8 gets "Balance Amount".
                .SetText(c, 0, Captions(c - 1))
            Next
            ' Thirteen empty rows keep the grid looking filled until LoadGrid sets MaxRows to the
            ' real row count.
            .MaxRows = 13
        End With
        TextBoxTotal.Text = ""
    End Sub

    Private Function Param(ByVal Name As String, ByVal Type As WovenServ.DbType, ByVal Value As Object) As WovenServ.SqlParameter
        Dim Prm As New WovenServ.SqlParameter
        Prm.ParameterName = Name
        Prm.DbType = Type
        Prm.Value = Value
        Return Prm
    End Function

    ''' <summary>The open bills for the filters on screen; Nothing, after the message, when there are none.</summary>
    Private Function GetBills() As DataTable
        Try
            ' For the On choice (index 1), the From date is sent as both ends, so the range is
            ' that single day. The To picker is disabled then and its value is ignored.
            Dim ToDate As Date = IIf(ComboBoxDateType.SelectedIndex = 1, DateTimePickerFromDate.Value, DateTimePickerToDate.Value)
            ' Val turns empty delay days into 0 as well, so no input check is needed before the
            ' call.
            Dim prmArr() As WovenServ.SqlParameter = {Param("@Company_Id", WovenServ.DbType.Int64, Val(TextBoxCompany.Tag)),
                Param("@Supplier_Id", WovenServ.DbType.Int64, Val(TextBoxSupplier.Tag)),
                Param("@FromDate", WovenServ.DbType.String, DtToYMD(DateTimePickerFromDate.Value)), Param("@ToDate", WovenServ.DbType.String, DtToYMD(ToDate)),
                Param("@DelayDays", WovenServ.DbType.Int32, CInt(Val(TextBoxdelaydays.Text)))}
            ' The service returns XML that GetDataSet reads back into a DataSet; the bills are
            ' expected in the table named "Table".
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Outstanding_PurchaseBillPayment_Report", prmArr).OuterXml, "")
            ' No data set, no such table and zero rows all end the same way, with the message and
            ' Nothing, which callers cannot tell apart from a failure.
            If Ds Is Nothing OrElse Ds.Tables("Table") Is Nothing OrElse Ds.Tables("Table").Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Return Nothing
            End If
            Return Ds.Tables("Table")
        Catch ex As Exception
            ' Errors are shown here and swallowed, so LoadGrid and PrintReport only ever see
            ' Nothing.
            MsgBox(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>One grid row per bill; the balances are totalled in the total box.</summary>
    Private Sub LoadGrid()
        ' Clearing first means a query that returns nothing leaves the captioned empty grid, not
        ' the previous results.
        clearGrid()
        Dim Table = GetBills()
        If Table Is Nothing Then Exit Sub
        Dim Total As Decimal = 0
        With GridDetails
            ' Replaces the 13 placeholder rows with one row per bill. Data row i goes to grid row
            ' i + 1 because row 0 holds the captions.
            .MaxRows = Table.Rows.Count
            For i As Integer = 0 To Table.Rows.Count - 1
                .SetText(ColSupplierName, i + 1, Trim(Table.Rows(i).Item("Supplier_Name")))
                .SetText(ColBillNo, i + 1, Trim(Table.Rows(i).Item("PO_Receipt_No")))
                .SetText(ColBillDate, i + 1, Trim(Table.Rows(i).Item("PO_Receipt_Date")))
                .SetText(ColInvoiceNo, i + 1, Trim(Table.Rows(i).Item("PurInvNo")))
                .SetText(ColDays, i + 1, Val(Table.Rows(i).Item("Days")))
                .SetText(ColBillAmount, i + 1, Format(Val(Table.Rows(i).Item("Amount")), "0.00"))
                .SetText(ColPaidAmount, i + 1, Format(Val(Table.Rows(i).Item("Already_Paid_Amount")), "0.00"))
                .SetText(ColBalance, i + 1, Format(Val(Table.Rows(i).Item("Balance_Amount")), "0.00"))
                ' The total adds the unrounded balances, not the two-decimal text shown in the
                ' grid, and is shown with thousands separators: balances 1200.5 and 300 give
                ' "1,500.50".
                Total += Val(Table.Rows(i).Item("Balance_Amount"))
            Next
        End With
        TextBoxTotal.Text = Format(Total, "#,##0.00")
    End Sub

    ''' <summary>Opens the bill-wise report in the viewer with the same rows the grid loads.</summary>
    Private Sub PrintReport()
        Try
            ' The rows are fetched again rather than read from the grid, so the report needs no
            ' prior Load and follows the filters as they are now.
            Dim Table = GetBills()
            If Table Is Nothing Then Exit Sub
            Dim frmRviewer As New frmRDLCReportViewer
            ' The report file is looked up in the RDLC folder under the application's startup
            ' folder.
            frmRviewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath() & "\RDLC\PurchaseOutstandingPaymentsReport.rdlc"
            Dim UserParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' Each pair is a report parameter name and its value, and the names have to match the
            ' parameters the RDLC file declares for SetParameters to accept them. With no supplier
            ' picked, SupplierName gets a single space; otherwise it gets a "For the Supplier"
            ' caption with the name.
            For Each Pair In {New String() {"CompanyName", Trim(TextBoxCompany.Text)}, New String() {"CompanyAddress", Trim(companyAddress)},
                              New String() {"ReportHeading", "Supplier Outstanding Bill Wise Between " & Trim(DateTimePickerFromDate.Text) & " and " &
                                            IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text))},
                              New String() {"SupplierName", IIf(Val(TextBoxSupplier.Tag) = 0, " ", " For the Supplier : " & Trim(TextBoxSupplier.Text))}}
                Dim rparam As New Microsoft.Reporting.WinForms.ReportParameter()
                rparam.Name = Pair(0)
                rparam.Values.Add(Pair(1))
                UserParam.Add(rparam)
            Next
            ' This data source name has to equal the data set name inside the RDLC file for the
            ' report to bind these rows.
            frmRviewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Purchase_OutstandingPayments_Report_USP_Outstanding_PurchaseBillPayment_Report", Table))
            frmRviewer.ReportViewer1.LocalReport.SetParameters(UserParam)
            frmRviewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frmRviewer.ReportViewer1.RefreshReport()
            ' Show is modeless, so several viewers can be open at once, each with its own rows.
            frmRviewer.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Active ledgers in the Sundry Creditors group of the current company or marked common.</summary>
    Private Sub Supplier_Help()
        Try
            ' The company in the filter is gblCompId, not the id in the company box, so picking
            ' another company does not change which suppliers are offered.
            Dim Response As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxSupplier.Text),
                " and tc.Active = 'Y' and GroupName = 'Sundry Creditors' and (Company_Id =" & Val(gblCompId) & " or Common=1) ", "")
            If Response.Ret = True Then
                TextBoxSupplier.Text = Trim(Response.Customer_Name)
                ' The picked id goes to Tag, which GetBills sends as @Supplier_Id.
                TextBoxSupplier.Tag = Val(Response.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub FormSupplierOutstandingBillWiseReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," &
                         Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub

    Private Sub FormSupplierOutstandingBillWiseReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ' F2 or Enter opens the supplier search, with the typed text as its starting point.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Supplier_Help()
    End Sub

    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        ' Emptying the box also drops the old id, so the next query covers all suppliers instead
        ' of the one last picked.
        If Len(TextBoxSupplier.Text) = 0 Then TextBoxSupplier.Tag = ""
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            ' Only a confirmed pick changes the company; the text and Tag are set together so they
            ' stay in step.
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    ''' <summary>The delay days take digits only.</summary>
    Private Sub TextBoxdelaydays_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxdelaydays.KeyPress
        ' Control characters pass so that Backspace still works in the box.
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>0 Custom, 1 On (From alone), 2 Month to date, 3 Year to date.</summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        ' Custom and On keep From editable; only On disables To, since GetBills then uses From as
        ' both ends.
        DateTimePickerFromDate.Enabled = ComboBoxDateType.SelectedIndex <= 1
        DateTimePickerToDate.Enabled = ComboBoxDateType.SelectedIndex <> 1
        Select Case ComboBoxDateType.SelectedIndex
            ' Month to date and year to date set From from the system clock (Today), not gDate,
            ' and leave To as it is: on the 17th of a month, From becomes the 1st.
            Case 2 : DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            Case 3 : DateTimePickerFromDate.Value = New Date(Today.Year, 1, 1)
        End Select
    End Sub

    Private Sub FormSupplierOutstandingBillWiseReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormSupplierOutstandingBillWiseReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
