' Init fills the login company and the month-to-date range, and the company help can swap in
' another active company. Show Report passes the id from txtCompany.Tag, the shown name and both
' dates to the GST register's shared Register_Print with the type fixed to "Purchase". That method
' runs the query, shows "Records Not Found" or opens the viewer, and uses this form's caption as
' the report's name.
Namespace ELMEVEX
''' <summary>
''' GST purchase register: the purchase bills of a company in a date range with their tax by rate, through the GST register's
''' procedure (FormVATCSTReport.Register_Print, report type "Purchase").
''' </summary>
Public Class FormVATPurchaseReport

    Private Sub Init()
        txtCompany.Text = Trim(gblCompDet.Company)
        ' The Tag holds the company id that the report receives.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        ' The range starts on the first day of the current month and ends today.
        DTPFrom.Value = New Date(Today.Year, Today.Month, 1)
        DTPTo.Value = Today
        txtCompany.Focus()
    End Sub

    Private Sub FormVATPurchaseReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Init()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        If Trim(txtCompany.Text) = "" Then
            MsgBox("Please Enter the Company Name", MsgBoxStyle.Information, Me.Text)
            txtCompany.Focus()
            Exit Sub
        End If
        ' The dates go in with their time of day; Register_Print formats them to yyyy-MM-dd, which
        ' drops the time.
        FormVATCSTReport.Register_Print(Me, "Purchase", Val(txtCompany.Tag), txtCompany.Text, DTPFrom.Value, DTPTo.Value)
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the label opens the same company help as F2.
        txtCompany_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.F2))
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Only active companies are offered; a cancelled help changes nothing.
            Dim RtnVal As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(txtCompany.Text), " and Active = 'Y'")
            If RtnVal.Ret Then
                txtCompany.Text = Trim(RtnVal.Company_Name)
                txtCompany.Tag = Val(RtnVal.Company_Id)
            End If
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        ' Emptying the box clears the id, so Val reads it as 0.
        If Trim(txtCompany.Text) = "" Then txtCompany.Tag = ""
    End Sub

    Private Sub FormVATPurchaseReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
End Namespace
