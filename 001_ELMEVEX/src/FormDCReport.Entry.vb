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
        End Select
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
