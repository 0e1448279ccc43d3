Namespace ELMEVEX
''' <summary>
''' Email to Customer: each customer picked with the help (F2 or Enter in Customer, the company's own or common
''' customers) adds its mail id to To, ";" between; Send mails the subject and text to To and CC through Outlook.
''' </summary>
Public Class FormCRMCustomerMail

    Private Sub FormCRMCustomerMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Init()
        TextBoxCustomer.Text = "" : TextBoxTo.Text = "" : TextBoxCC.Text = ""
        TextBoxSubject.Text = "" : RichTextBoxBody.Text = ""
    End Sub

    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y' and (tc.Company_Id =" & Val(gblCompDet.CompanyId) & " or tc.Common='1')", "")
            If Help.Ret = False Then Exit Sub
            TextBoxCustomer.Text = Trim(Help.Customer_Name)
            If Trim(Help.EmailId) = "" Then MsgBox("The Customer has no Mail Id", MsgBoxStyle.Information, Me.Text) : Exit Sub
            If Len(Trim(TextBoxTo.Text)) = 0 Then
                TextBoxTo.Text = Trim(Help.EmailId)
            Else
                TextBoxTo.Text = TextBoxTo.Text & ";" & Trim(Help.EmailId)
            End If
        End If
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click
        ' Only To and Subject are required; CC and the text may be empty.
        If Trim(TextBoxTo.Text) = "" Then MsgBox("Select the To Address", MsgBoxStyle.Information, Me.Text) : TextBoxCustomer.Focus() : Exit Sub
        If Trim(TextBoxSubject.Text) = "" Then MsgBox("Type the Subject ", MsgBoxStyle.Information, Me.Text) : TextBoxSubject.Focus() : Exit Sub
        Try
            Dim Mail As Outlook.MailItem = New Outlook.Application().CreateItem(Outlook.OlItemType.olMailItem)
            Mail.To = Trim(TextBoxTo.Text)
            Mail.CC = Trim(TextBoxCC.Text)
            Mail.Subject = Trim(TextBoxSubject.Text)
            Mail.Body = RichTextBoxBody.Text
            Mail.Send()
            MsgBox("Mail Successfully Send", MsgBoxStyle.Information, Me.Text)
            Init()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
