' Handles the keyboard, closing and window-state events of the customer outstanding balance form,
' and drives two branch lookups that fill a text box's Text with a branch name and its Tag with
' the branch id. The txtBranchName lookup is filtered by the login company id. The TextBoxbranch
' lookup first needs a customer id in TextBoxCustomer.Tag. Emptying either branch box resets its
' Tag to 0, so a zero Tag means no branch chosen.
Option Explicit On 
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared 'Used for Parameters
Namespace ELMEVEX
Partial Public Class FormCustomerOutstandingBalanceDetails
    Inherits System.Windows.Forms.Form

    Private Sub txtBranchName_KeyDown(sender As Object, e As KeyEventArgs)
        ' Either key opens the company branch lookup, with the current text as the search term.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Branch_Help()
        End If
    End Sub

    Private Sub txtBranchName_KeyUp(sender As Object, e As KeyEventArgs)
        ' Resetting Tag keeps a stale id from outliving its deleted name, e.g. Tag 5 drops to 0
        ' once the box is emptied.
        If Len(txtBranchName.Text) = 0 Then
            txtBranchName.Text = ""
            txtBranchName.Tag = 0
        End If
    End Sub

    Private Sub FormDCReportBillWise_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormDCReportBillWise_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Close raises FormClosing, so Escape also goes through the handler above.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FormDCReportBillWise_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
                ' Only minimized and normal states are handled; maximizing leaves the border style
                ' as it was.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
            ElseIf Me.WindowState = FormWindowState.Normal Then
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            End If
    End Sub

    ''' <summary>As the sibling report screens: the login company's address, until a report reads the company header.</summary>
    Private Sub FormDCReportBillWise_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
    End Sub



    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs)
        ' A synthetic F2 reuses the branch box's key handler, so clicking the label runs the same
        ' lookup.
        Dim box As New KeyEventArgs(Keys.F2)
        Me.TextBoxbranch_KeyDown(sender, box)
    End Sub
    Private Sub Branch_Help1()

        Dim SSQL As String = ""

        Dim Search As New clsGblSearch
        Dim retBranch_Id As clsGblSearch.ELMEVEX_BranchType = Nothing
        ' Val turns an empty or non-numeric Tag into 0, so the user is sent back to pick a
        ' customer; Tag 12 gives the filter " And TBM.Customer_Id=12".
        If Val(TextBoxCustomer.Tag) <> 0 Then
            SSQL = " And TBM.Customer_Id=" & Val(TextBoxCustomer.Tag)
        Else
            MsgBox(Global_SelectCustomer_Message, vbInformation)
            TextBoxCustomer.Focus()
            Exit Sub
        End If
        Try
            retBranch_Id = Search.ELMEVEX_BranchHelp(Trim(TextBoxbranch.Text), SSQL)
            ' When Ret is false the box keeps its old text and Tag.
            If retBranch_Id.Ret = True Then
                TextBoxbranch.Tag = Val(retBranch_Id.Branch_Id)
                TextBoxbranch.Text = Trim(retBranch_Id.Branch_Name)
            End If
        Catch ex As Exception
            ' A failed lookup only shows its message and leaves the box unchanged.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextBoxbranch_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then Branch_Help1()

    End Sub

    Private Sub TextBoxbranch_KeyUp(sender As Object, e As KeyEventArgs)

        If Len(TextBoxbranch.Text) = 0 Then
            TextBoxbranch.Text = ""
            TextBoxbranch.Tag = 0
        End If
    End Sub

    Private Sub TextBoxalt_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Branch_Help()
        Dim crit As String = ""
        Dim TBSearch As New clsGblSearch
        Dim ClsHvr As New clsGblSearch.ELMEVEX_CompanyBranchType
        Try
            'To Added the Search Condition in Statin withname
            crit = crit & " And TCM.Company_Id= " & Val(gblCompId)
            'Added the Branch Name in Help
            ClsHvr = TBSearch.ELMEVEX_CompanyBranchTypeHelp(Trim(txtBranchName.Text), crit)
            'Set the Values in the Text Box 
            If ClsHvr.Ret = True Then
                txtBranchName.Text = Trim(ClsHvr.Branch_Name)
                txtBranchName.Tag = Val(ClsHvr.Branch_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
End Namespace
