Namespace ELMEVEX
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>Load fills the grid of the report the Tag names; the sales register opens as a report.</summary>
    Private Sub Buttonload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonload.Click
        Select Case Me.Tag
            Case "All", "PendingDC", "PendingSales" : DC_Load()
            Case "CustomerOutstandingSummary", "CustomerOutstandingReceipts" : LoadCustomerOutstanding_Summary_Report()
            Case "CustomerItemDetails" : LoadCustomerItemDetail()
            Case "CustomerWiseBillDetails" : customerwisebilldetails()
            Case "SalesRegister" : SalesRegister()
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
        Dim cmpds As DataSet = GetDataSet(serv.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", New ELMEVEX.WovenServ.SqlParameter() {spCompId}).OuterXml, "")
        If cmpds Is Nothing OrElse cmpds.Tables.Count = 0 OrElse cmpds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Sub
        companyAddress = Trim(cmpds.Tables(0).Rows(0).Item("Address1")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("Address2")) + "," + Trim(cmpds.Tables(0).Rows(0).Item("City")) + " - " + Trim(cmpds.Tables(0).Rows(0).Item("Zip_Code")) + ", GSTIN : " + Trim(cmpds.Tables(0).Rows(0).Item("TNGST"))
        Dim SqlParameterCondStr As New ELMEVEX.WovenServ.SqlParameter With {.ParameterName = "@StrCond", .DbType = ELMEVEX.WovenServ.DbType.String, .Value = Condition("CustomerWiseBillDetails")}
        Dim Ds As DataSet = GetDataSet(serv.FillDatasetFromProcedure("USP_CustomerWiseBill_Details_Report", New ELMEVEX.WovenServ.SqlParameter() {SqlParameterCondStr}).OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found") : Exit Sub
        Dim frmRDLCRptvwr As New frmRDLCReportViewer
        frmRDLCRptvwr.ReportViewer1.LocalReport.ReportPath = Application.StartupPath + "\RDLC\CustomerWiseBillDetails.rdlc"
        Dim Params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        For Each P As String() In New String()() {New String() {"CompanyName", Trim(gblCompDet.Company)}, New String() {"CompanyAddress", Trim(companyAddress)},
                                                   New String() {"ReportHeading", "Customer Wise Bill Details Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text))},
                                                   New String() {"CustomerName", IIf(Val(TextBoxCustomer.Tag) = 0, " ", " For the Customer : " & Trim(TextBoxCustomer.Text))}}
            Dim R As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = P(0)}
            R.Values.Add(P(1)) : Params.Add(R)
        Next
        frmRDLCRptvwr.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("CustomerWiseBillingDetails_USP_CustomerWiseBill_Details_Report", Ds.Tables(0)))
        frmRDLCRptvwr.ReportViewer1.LocalReport.SetParameters(Params)
        frmRDLCRptvwr.ReportViewer1.RefreshReport()
        frmRDLCRptvwr.Show()
    End Sub

    ''' <summary>Clear puts back the filters of a fresh screen and empties the grids.</summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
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
            Dim Help As clsGblSearch.ELMEVEX_CompanyBranchType = New clsGblSearch().ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), " And TCM.Company_Id= " & Val(TextBoxCompany.Tag))
            If Help.Ret = True Then txtBranchName.Text = Trim(Help.Branch_Name) : txtBranchName.Tag = Val(Help.Branch_Id)
        End If
    End Sub

    Private Sub txtsalesman_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtsalesman.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_UserType = New clsGblSearch().ELMEVEX_UserHelp(Trim(txtsalesman.Text), "and SalesMan = 'Y' and  User_Active='Y'")
            If Help.Ret = True Then txtsalesman.Text = Trim(Help.User_Name) : txtsalesman.Tag = Val(Help.User_Id)
        End If
    End Sub

End Class
End Namespace
