' One report screen serves several reports, and its Tag chooses which. Load sends the Tag to the
' routine that fills the matching grid, and Print sends it to the routine that opens the printed
' report. The filter boxes are shared by all of them, each help keeping its pick's id in the box's
' Tag. Outstanding prints pass these filters to a hidden FormLineReport. The customer-wise bill
' print builds its report viewer here from two procedure calls.
Namespace ELMEVEX
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>Load fills the grid of the report the Tag names.</summary>
    Private Sub Buttonload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonload.Click
        ' A Tag outside these lists makes Load do nothing.
        Select Case Me.Tag
            Case "All", "PendingDC", "PendingSales" : DC_Load()
            Case "CustomerOutstandingSummary", "CustomerOutstandingReceipts" : LoadCustomerOutstanding_Summary_Report()
            Case "CustomerItemDetails" : LoadCustomerItemDetail()
            Case "CustomerWiseBillDetails" : customerwisebilldetails()
            Case "SalesRegister" : LoadSalesRegister()
        End Select
    End Sub

    ''' <summary>Print opens the report of the Tag in the report viewer.</summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Select Case Me.Tag
            Case "All", "PendingDC", "PendingSales" : DC_Report()
            Case "CustomerItemDetails" : CustomerItemDetail()
            Case "SalesRegister" : SalesRegister()
            Case "CustomerOutstandingSummary", "CustomerOutstandingReceipts" : OutstandingPrint()
            Case "CustomerWiseBillDetails" : CustomerWiseBillDetailPrint()
        End Select
    End Sub

    ''' <summary>The outstanding prints of this screen's Tags are held by FormLineReport (FormLineReport.2/.3, the same
    ''' filters): it takes this screen's filters and opens the summary or the bill-wise report.</summary>
    Private Sub OutstandingPrint()
        ' FormLineReport is never shown. It receives the filters, runs the report and is disposed
        ' straight after.
        Dim Line As New FormLineReport
        Line.TextBoxCompany.Text = TextBoxCompany.Text : Line.TextBoxCompany.Tag = TextBoxCompany.Tag
        Line.TextBoxCustomer.Text = TextBoxCustomer.Text : Line.TextBoxCustomer.Tag = TextBoxCustomer.Tag
        Line.DateTimePickerFromDate.Value = DateTimePickerFromDate.Value : Line.DateTimePickerToDate.Value = DateTimePickerToDate.Value
        Line.ComboBoxDateType.SelectedIndex = ComboBoxDateType.SelectedIndex : Line.TextBoxdelaydays.Text = TextBoxdelaydays.Text
        If Tag = "CustomerOutstandingSummary" Then Line.CustomerOutstanding_Summary_Report() Else Line.CustomerOutstanding_Report()
        Line.Dispose()
    End Sub

    ''' <summary>As CustomerItemDetail prints its grid's rows: the bills of USP_CustomerWiseBill_Details_Report (typed DataSet
    ''' CustomerWiseBillingDetails) with the company header, in the report viewer.</summary>
    Private Sub CustomerWiseBillDetailPrint()
        Dim serv As New ELMEVEX.WovenServ.WovenService
        Dim spCompId As New ELMEVEX.WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = ELMEVEX.WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}
        ' The company header comes first; without a row no report is built.
        Dim cmpds As DataSet = GetDataSet(serv.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", New ELMEVEX.WovenServ.SqlParameter() {spCompId}).OuterXml, "")
        If cmpds Is Nothing OrElse cmpds.Tables.Count = 0 OrElse cmpds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Sub
        ' The address reads "Address1,Address2,City - Zip, GSTIN : ..." from the header row.
        companyAddress = Trim(cmpds.Tables(0).Rows(0).Item("Address1")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("Address2")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("City")) + " - " + Trim(cmpds.Tables(0).Rows(0).Item("Zip_Code")) + ", GSTIN : " + Trim(cmpds.Tables(0).Rows(0).Item("TNGST"))
        ' Condition builds the procedure's filter text from this screen's boxes.
        Dim SqlParameterCondStr As New ELMEVEX.WovenServ.SqlParameter With {.ParameterName = "@StrCond", .DbType = ELMEVEX.WovenServ.DbType.String, .Value = Condition("CustomerWiseBillDetails")}
        Dim Ds As DataSet = GetDataSet(serv.FillDatasetFromProcedure("USP_CustomerWiseBill_Details_Report", New ELMEVEX.WovenServ.SqlParameter() {SqlParameterCondStr}).OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Sub
        Dim frmRDLCRptvwr As New frmRDLCReportViewer
        ' The layout file is read from the RDLC folder next to the program.
        frmRDLCRptvwr.ReportViewer1.LocalReport.ReportPath = Application.StartupPath + "\RDLC\CustomerWiseBillDetails.rdlc"
        Dim Params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        ' In "On" mode (index 1) the heading repeats the From date as both ends. With no customer
        ' picked, the customer line is a single space.
        For Each P As String() In New String()() {New String() {"CompanyName", Trim(gblCompDet.Company)}, New String() {"CompanyAddress", Trim(companyAddress)},
                                                   New String() {"ReportHeading", "Customer Wise Bill Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text))},
                                                   New String() {"CustomerName", IIf(Val(TextBoxCustomer.Tag) = 0, " ", " For the Customer : " & Trim(TextBoxCustomer.Text))}}
            Dim R As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = P(0)}
            R.Values.Add(P(1)) : Params.Add(R)
        Next
        ' The data source name must match the dataset name inside the .rdlc file, or the report
        ' finds no data.
        frmRDLCRptvwr.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerWiseBillingDetails_USP_CustomerWiseBill_Details_Report", Ds.Tables(0)))
        ' Parameters are set before RefreshReport so the first render shows them.
        frmRDLCRptvwr.ReportViewer1.LocalReport.SetParameters(Params)
        frmRDLCRptvwr.ReportViewer1.RefreshReport()
        frmRDLCRptvwr.Show()
    End Sub

    ''' <summary>Clear puts back the filters of a fresh screen and empties the grids.</summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Init resets the filters, then each report's grid is cleared in turn.
        Init()
        clearItemsDN()
        clearItemsSR()
        clearItemCusItemDetails()
        clearCustomerWisebilldtls()
        clearItemsOSR()
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y'")
            If Help.Ret = True Then TextBoxCustomer.Text = Trim(Help.Customer_Name) : TextBoxCustomer.Tag = Val(Help.Customer_Id)
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyUp
        If Len(TextBoxCustomer.Text) = 0 Then TextBoxCustomer.Tag = ""
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id)
        End If
    End Sub

    Private Sub txtBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Only branches of the company in the company box are offered; with none picked, Val
            ' gives 0.
            Dim Help As clsGblSearch.ELMEVEX_CompanyBranchType = New clsGblSearch().ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), " And TCM.Company_Id= " & Val(TextBoxCompany.Tag))
            If Help.Ret = True Then txtBranchName.Text = Trim(Help.Branch_Name) : txtBranchName.Tag = Val(Help.Branch_Id)
        End If
    End Sub

    Private Sub txtsalesman_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Only active users marked as salesmen are offered.
            Dim Help As clsGblSearch.ELMEVEX_UserType = New clsGblSearch().ELMEVEX_UserHelp(Trim(txtsalesman.Text), "and SalesMan = 'Y' and  User_Active='Y'")
            If Help.Ret = True Then txtsalesman.Text = Trim(Help.User_Name) : txtsalesman.Tag = Val(Help.User_Id)
        End If
    End Sub

    ''' <summary>A double click on a register row opens its bill, as the bill-wise profit and loss register opens its rows
    ''' (FormProfitLossReportBillWise): the bill id that LoadSalesRegister keeps on the row's first cell, in RSalesbillId.</summary>
    Private Sub GridSalesRegister_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridSalesRegister.DblClick
        With GridSalesRegister
            .Row = .ActiveRow
            .Col = COLCusName
            ' RSalesbillId is set even when the cell holds no id, but FormSalesBill opens only for
            ' an id above 0.
            RSalesbillId = Val(.CellTag)
            If Val(.CellTag) > 0 Then
                Dim vform = New FormSalesBill
                vform.Tag = "SalesRegister"
                vform.Show()
            End If
        End With
    End Sub

    ''' <summary>Nothing on this screen fills the statement grid; as on its twin FormPendingReceiptReport, a double click does nothing.</summary>
    Private Sub GridCusSOA_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent) Handles GridCusSOA.DblClick

    End Sub

    ''' <summary>The profit columns follow the box at the next Load or Print (LoadSalesRegister, SalesRegister), as on FormPendingReceiptReport.</summary>
    Private Sub ChkWithProfit_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkWithProfit.CheckedChanged

    End Sub

    ''' <summary>As on FormDCReportBillWise: Custom frees both dates; On takes the To date and locks it (Condition reads From alone);
    ''' Month to Date and Year to Date lock From on the first of the month or of January.</summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        Select Case ComboBoxDateType.SelectedIndex
            ' For example, on 15 March, Month to Date puts From on 1 March and Year to Date on 1
            ' January; both take today, not the To date.
            Case 1 : DateTimePickerFromDate.Value = DateTimePickerToDate.Value
            Case 2 : DateTimePickerFromDate.Value = New Date(Today.Year, Today.Month, 1)
            Case 3 : DateTimePickerFromDate.Value = New Date(Today.Year, 1, 1)
        End Select
        ' From stays editable for Custom and On; To is locked only for On. With no selection (-1)
        ' both stay editable.
        DateTimePickerFromDate.Enabled = ComboBoxDateType.SelectedIndex <= 1
        DateTimePickerToDate.Enabled = ComboBoxDateType.SelectedIndex <> 1
    End Sub

    Private Sub GroupBoxDateSelection_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles GroupBoxDateSelection.Enter

    End Sub

    ''' <summary>The caption labels open their box's help, as F2 does.</summary>
    Private Sub Label1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label1.Click
        TextBoxCompany_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub LabelCustomerName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelCustomerName.Click
        TextBoxCustomer_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub lblBranchName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblBranchName.Click
        txtBranchName_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub lblSalesMan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblSalesMan.Click
        ' Enter works like F2 here, because the handler accepts either key.
        txtsalesman_KeyDown(sender, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub LabelNameError_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelNameError.Click

    End Sub

    ''' <summary>Emptying a help box forgets what was picked.</summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Text made of spaces alone counts as empty and is cleared along with the id.
        If Trim(TextBoxCompany.Text) = "" Then TextBoxCompany.Text = "" : TextBoxCompany.Tag = ""
    End Sub

    Private Sub TextBoxCompany_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxCompany.TextChanged

    End Sub

    Private Sub txtBranchName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBranchName.KeyUp
        ' A 0 Tag reads the same as a blank one wherever it goes through Val.
        If Len(txtBranchName.Text) = 0 Then txtBranchName.Tag = 0
    End Sub

    Private Sub txtsalesman_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyUp
        If Trim(txtsalesman.Text) = "" Then txtsalesman.Text = "" : txtsalesman.Tag = ""
    End Sub

    Private Sub TextBoxdelaydays_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxdelaydays.KeyPress
        ' A key is rejected when CheckNumber reports it as not allowed for the current text.
        e.Handled = New clsGblSearch().CheckNumber(TextBoxdelaydays.Text, 2, e)
    End Sub

    ''' <summary>A minimized window takes the tool-window border; restored, the sizable one.</summary>
    Private Sub FormDCReport_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ' BorderForWindowState sets the border for the current window state.
        BorderForWindowState(Me)
    End Sub

End Class
End Namespace
