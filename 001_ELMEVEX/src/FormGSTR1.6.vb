' Lookup and form-state handlers for the GSTR1 form. Pressing F2 or Enter in the customer, company
' or invoice box, or clicking its label, opens a clsGblSearch help dialog. The chosen row fills
' the box's Text with a name or number and its Tag with the numeric id. Later lookups read those
' Tags: the company Tag narrows the customer search, and the customer Tag narrows the sales-bill
' search. Emptying a box on KeyUp also blanks its Tag, so an old id is not reused. The date-type
' combo presets and locks the from and to pickers.
Imports ELMEVEX.Validation
Imports System.Drawing.Imaging
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ELMEVEX.GSTR_Json
Imports ELMEVEX.Others

Namespace ELMEVEX
Partial Public Class FormGSTR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Releases a COM object, then forces a garbage collection in Finally, so collection runs
    ''' whether or not the release throws; an exception from the release is swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs)
        Call Init()
    End Sub

    'CUSTOMER HELP
    Private Sub Customer_Help()
        ' The filter fragment passed to the help dialog is built piece by piece, each part
        ' prefixed with And.
        Dim SqlStr As String = ""
        Dim ClsSearch As New clsGblSearch
        Dim PurRe As New clsGblSearch.ELMEVEX_CustomerType
        ' ReportType "O", in any case because of UCase, excludes G.Type 'A'; every other value
        ' excludes G.Type 'B'.
        If UCase(ReportType) = "O" Then
            SqlStr = SqlStr & " And G.Type<>'A' "
        Else
            SqlStr = SqlStr & " And G.Type<>'B' "
        End If
        SqlStr = SqlStr & " and TC.Active = 'Y'"
        ' Val of an empty Tag is 0, so with no company chosen only rows with Company_Id 0 or
        ' Common = 1 match.
        SqlStr = SqlStr & " and (Company_Id =" & Val(txtCompany.Tag) & " or Common=1) "
        Try
            PurRe = ClsSearch.ELMEVEX_CustomerHelp(Trim(txtCustomer.Text), SqlStr, "")
            ' Text and Tag change only when the dialog returns a selection; otherwise the typed
            ' text stays as it was.
            If PurRe.Ret Then
                txtCustomer.Text = Trim(PurRe.Customer_Name)
                txtCustomer.Tag = Val(PurRe.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Company_Help()
        Dim ClsSearch As New clsGblSearch
        Dim PurRe As New clsGblSearch.ELMEVEX_CompanyType
        Try
            ' Only companies marked Active = 'Y' are offered.
            PurRe = ClsSearch.ELMEVEX_CompanyHelp(Trim(txtCompany.Text), " and Active = 'Y'")
            If PurRe.Ret Then
                txtCompany.Text = Trim(PurRe.Company_Name)
                txtCompany.Tag = Val(PurRe.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub LabelCustomerName_Click(sender As Object, e As EventArgs) Handles LabelCustomerName.Click
        ' Builds an F2 key event so a label click runs the same lookup as the keyboard.
        Dim k As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxCustomer_KeyDown(sender, k)
    End Sub
    Private Sub TextBoxCustomer_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Customer_Help()
        End If
    End Sub

    Private Sub TextBoxCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles txtCustomer.KeyUp
        ' Resetting the Tag makes Val(Tag) yield 0, so the sales-bill filter stops restricting by
        ' the old customer.
        If Len(txtCustomer.Text) = 0 Then
            txtCustomer.Text = ""
            txtCustomer.Tag = ""
        End If
    End Sub

    Private Sub ComboBoxDateType_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Index 0 leaves both pickers free. Index 1 copies To into From and locks To. Indexes 2
        ' and 3 lock From at the first of the current month or year and leave To editable.
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True : DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Text = DateTimePickerToDate.Text : DateTimePickerFromDate.Enabled = True : DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            ' The text is built day first; for example, month 3 gives "01/3/" followed by the
            ' year.
            DateTimePickerFromDate.Enabled = False : DateTimePickerFromDate.Text = "01/" & Today.Month.ToString & "/" & Today.Year.ToString : DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False : DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString : DateTimePickerToDate.Enabled = True
        End If
    End Sub
    '-------------COMPANY VALIDATION-----------
    Private Sub Label1_Click(sender As Object, e As EventArgs)
        Dim k As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call TextBoxCompany_KeyDown(sender, k)
    End Sub
    Private Sub TextBoxCompany_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Company_Help()
    End Sub
    Private Sub TextBoxCompany_KeyUp(sender As Object, e As KeyEventArgs)
        If Trim(txtCompany.Text) = "" Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        End If
    End Sub

    Private Sub LabelNameError_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBoxCompany_TextChanged(sender As Object, e As EventArgs)

    End Sub

    '------------SALES BILL HELP-----------
    Private Sub txtInvoiceNo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call SalesBill_Help()
        End If
    End Sub
    Private Sub txtInvoiceNo_KeyUp(sender As Object, e As KeyEventArgs)
        If Len(txtInvoiceNo.Text) = 0 Then
            txtInvoiceNo.Text = ""
            txtInvoiceNo.Tag = ""
        End If
    End Sub

    Private Sub LblInvNo_Click(sender As Object, e As EventArgs)
        Dim k As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        Call txtInvoiceNo_KeyDown(sender, k)
    End Sub
    Private Sub SalesBill_Help()
        Dim cCnd As String = ""
        Dim objGblSearch As New clsGblSearch
        Dim mRes As clsGblSearch.ELMEVEX_SalesBillType = Nothing
        Try
            ' Bills are scoped to the global company id rather than the company box, to Type 'R'
            ' and to the global fiscal year. A customer condition is added only when a customer id
            ' above 0 has been chosen.
            cCnd = " And SBH.Company_Id = " & Val(gblCompDet.CompanyId)
            If Val(txtCustomer.Tag) > 0 Then cCnd = cCnd & " And SBH.Customer_Id = " & Val(txtCustomer.Tag)
            cCnd = cCnd & " And SBH.Type= 'R'"
            cCnd = cCnd & " And SBH.Fiscal_Year= '" & gblFiscalYear & "'"
            mRes = objGblSearch.ELMEVEX_SalesBillHelp(Trim(txtInvoiceNo.Text), cCnd, True)
            ' A picked bill also overwrites the customer box, so the customer Tag always matches
            ' the bill's customer.
            If mRes.Ret = True Then
                txtInvoiceNo.Text = Trim(mRes.Sales_Bill_No)
                txtInvoiceNo.Tag = Val(mRes.Sales_Bill_Id)
                txtCustomer.Text = Trim(mRes.Customer_Name)
                txtCustomer.Tag = Val(mRes.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub txtInvoiceNo_TextChanged(sender As Object, e As EventArgs)

    End Sub


End Class
End Namespace
