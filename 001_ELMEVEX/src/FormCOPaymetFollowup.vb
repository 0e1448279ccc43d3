' Lists the sales bills that are due for a payment follow-up call on the date in the To Date
' picker, and sends the same rows to a printable report. Init fills in the company from the global
' company details and sets the grid headings. LoadBills and the print button each call DueBills,
' which runs the stored procedure on every call, so the grid and the report are fetched separately
' and the report never reads the grid. A customer pick is held in the customer box Tag.
Namespace ELMEVEX
''' <summary>
''' Customer Outstanding For Payment Followup: the sales bills still owed whose next follow-up call (FormPaymentFollowUp's
''' notes, ELMEVEX_Sales_FollowUp) is due on the date given, or that were never followed up, for one customer or all;
''' opened from its menu item (Tag R) and as the login alert (Tag PaymentFollowUp, which lists today's at once).
''' </summary>
Public Class FormCOPaymetFollowup

    ''' <summary>
    ''' Grid columns are 1-based. Column 0 and row 0 are the grid's header cells, and Init fills row
    ''' 0 with the headings.
    ''' </summary>
    Private Const COLCustomer As Integer = 1
    Private Const COLBillNo As Integer = 2
    Private Const COLBillDate As Integer = 3
    Private Const COLNetAmt As Integer = 4
    Private Const COLBal As Integer = 5
    Private Const COLDelayDays As Integer = 6
    Private Const COLLastFollowUp As Integer = 7
    Private Const COLNextFollowUp As Integer = 8

    Private Sub FormCOPaymetFollowup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
        ' When the form opens as the login alert, it lists bills at once for the date Init has
        ' just put in the picker, without waiting for the Load button.
        If Me.Tag = "PaymentFollowUp" Then LoadBills()
    End Sub

    Private Sub Init()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        TextBoxCustomer.Text = "" : TextBoxCustomer.Tag = ""
        DateTimePickerToDate.Value = gDate
        With GridDetails
            ' MaxCols equals the last column constant, so a new column needs a new constant after
            ' it, a larger MaxCols and a heading added to Heads in the same order.
            .MaxCols = COLNextFollowUp
            .MaxRows = 0
            Dim Heads = {"Customer", "Bill No", "Bill Date", "Net Amount", "Balance", "Delay Days", "Last Follow Up", "Next Follow Up"}
            ' Heads is 0-based while the columns start at 1, hence Heads(c - 1): column 1 gets
            ' Customer and column 8 gets Next Follow Up.
            For c As Integer = 1 To Heads.Length : .SetText(c, 0, Heads(c - 1)) : Next
        End With
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        ' Only F2 and Enter open the help; any other key is left to normal typing.
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' The help offers only active ledgers of the Sundry Debtors group that belong to this
        ' company or are marked common. The company id comes from the Tag that Init set.
        Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y' and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) and GroupName = 'Sundry Debtors'", "")
        If Help.Ret = True Then TextBoxCustomer.Text = Trim(Help.Customer_Name) : TextBoxCustomer.Tag = Val(Help.Customer_Id)
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        ' Erasing the text also drops the picked id, so Val of the empty Tag sends 0 as
        ' @Customer_Id instead of a stale customer.
        If Len(TextBoxCustomer.Text) = 0 Then TextBoxCustomer.Tag = ""
    End Sub

    ''' <summary>The bills due for a call (USP_Sales_Outstanding_FollowUp_Report), or "Records Not Found".</summary>
    Private Function DueBills() As DataTable
        ' The date goes as a yyyy-MM-dd string rather than a DateTime value, so the picker's time
        ' part never reaches the procedure.
        Dim Params = New WovenServ.SqlParameter() {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomer.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")}}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Sales_Outstanding_FollowUp_Report", Params).OuterXml)
        ' A missing dataset, no table and no rows all end the same way: the message is shown here
        ' and Nothing is returned. Callers therefore only test for Nothing and show no message of
        ' their own.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
            Return Nothing
        End If
        Return Ds.Tables(0)
    End Function

    Private Sub LoadBills()
        ' The grid is emptied before the fetch, so a search with no result leaves none of the
        ' previous rows.
        GridDetails.MaxRows = 0
        Dim Bills = DueBills()
        If Bills Is Nothing Then Exit Sub
        With GridDetails
            ' Grid row i + 1 holds table row i, because grid row 0 is the heading row.
            .MaxRows = Bills.Rows.Count
            For i As Integer = 0 To Bills.Rows.Count - 1
                Dim R As DataRow = Bills.Rows(i)
                .Row = i + 1
                ' CellTag keeps the customer id and the bill id on the row, beside the names
                ' shown.
                .Col = COLCustomer : .Text = Trim(R("Customer_Name")) : .CellTag = Val(R("Customer_Id"))
                .Col = COLBillNo : .Text = Trim(R("Sales_Bill_No")) : .CellTag = Val(R("Sales_Bill_Id"))
                .Col = COLBillDate : .Text = Trim(R("Sales_Bill_Date"))
                ' Amounts show two decimals: a Net_Amount of 1234.5 shows as 1234.50, and 0.456
                ' shows as 0.46.
                .Col = COLNetAmt : .Text = Format(Val(R("Net_Amount")), "#0.00")
                .Col = COLBal : .Text = Format(Val(R("Balance")), "#0.00")
                .Col = COLDelayDays : .Text = Val(R("DelayDays"))
                .Col = COLLastFollowUp : .Text = Trim(R("Remarks"))
                .Col = COLNextFollowUp : .Text = Trim(R("Next_FollowUp_Date"))
            Next
        End With
    End Sub

    Private Sub Buttonload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttonload.Click
        LoadBills()
    End Sub

    ''' <summary>Print opens the same bills in the report viewer.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Dim Bills = DueBills()
        If Bills Is Nothing Then Exit Sub
        Dim Viewer As New frmRDLCReportViewer
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\CustomerOutstandingPaymentFollowup.rdlc"
        ' The source name PaymentFollowup must match the dataset name inside the rdlc file for the
        ' report to find its rows.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("PaymentFollowup", Bills))
        Dim Heading As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "ReportHeading"}
        ' The heading uses the picker's displayed Text, while the query used the yyyy-MM-dd value
        ' of the same picker.
        Heading.Values.Add("Payment Follow Up Due On " & Trim(DateTimePickerToDate.Text))
        Viewer.ReportViewer1.LocalReport.SetParameters(New List(Of Microsoft.Reporting.WinForms.ReportParameter) From {Heading})
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
