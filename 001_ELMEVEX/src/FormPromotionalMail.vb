' Sends one promotional mail per chosen customer of a company. Init resets the screen; the company
' and template helps store their picks as ids in the Tag of their text boxes; Load uses those ids
' to fill the customer grid; Send reads the ticked grid rows and mails each one through Outlook.
' The ZeroSales field carries the zero-sales flag of the picked template into Load's procedure
' call, so a template must be picked before Load. Picking a company or a template through its help
' empties the grid, so a list loaded for the old pick has to be loaded again.
Namespace ELMEVEX
''' <summary>
''' Promotional Mail: Load lists the active customers of the company that take promotional mail (the customer
''' master's Promotional box) and have a mail id, not held from mail; a template kept for zero sales lists only
''' those without a sales bill (USP_Promotional_Mail_Customers). The mail template (Masters > Mail Template) gives
''' the subject and the text; Send mails the text, addressed by name, to each ticked customer through Outlook.
''' </summary>
Public Class FormPromotionalMail
    Dim ZeroSales As Boolean

    Private Sub FormPromotionalMail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Init()
        ' The id kept in the Tag is what Load checks against 0 and sends as @Company_Id; the text
        ' is only for display.
        TextBoxCompany.Text = Trim(gblCompDet.Company) : TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        ' Setting the template Tag to "" makes Val give 0, so Load and Send both refuse until a
        ' template is picked again.
        TextBoxTemplate.Text = "" : TextBoxTemplate.Tag = "" : ZeroSales = False
        TextBoxSubject.Text = "" : RichTextBoxContent.Text = ""
        GridCustomer.Rows.Clear()
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Only active companies are offered; the text typed in the box is passed as the search
            ' text.
            Dim Help As clsGblSearch.ELMEVEX_CompanyType = New clsGblSearch().ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), " and Active = 'Y'")
            ' A different company makes the loaded customer list stale, so the grid is emptied.
            If Help.Ret = True Then TextBoxCompany.Text = Trim(Help.Company_Name) : TextBoxCompany.Tag = Val(Help.Company_Id) : GridCustomer.Rows.Clear()
        End If
    End Sub

    ''' <summary>The templates of the company; the picked one fills the subject (its name) and the text ("~" is a line break).</summary>
    Private Sub TextBoxTemplate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxTemplate.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Templates are limited to the id in the company box's Tag.
            Dim Help As clsGblSearch.ELMEVEX_TemplateType = New clsGblSearch().ELMEVEX_TemplateHelp(Trim(TextBoxTemplate.Text), " and CompanyId=" & Val(TextBoxCompany.Tag))
            If Help.Ret = True Then
                TextBoxTemplate.Text = Trim(Help.TemplateName) : TextBoxTemplate.Tag = Val(Help.TemplateId) : ZeroSales = Help.ZeroSales
                TextBoxSubject.Text = Trim(Help.TemplateName)
                ' The stored text marks each line break with "~", so "Line1~Line2" shows on two
                ' lines.
                RichTextBoxContent.Text = Trim(Help.Content).Replace("~", vbCrLf)
                GridCustomer.Rows.Clear()
            End If
        End If
    End Sub

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        GridCustomer.Rows.Clear()
        ' Both picks are checked by their Tag ids, not by their text, so a name typed without
        ' using the help still counts as not selected.
        If Val(TextBoxCompany.Tag) = 0 Then MsgBox("Select the Company", MsgBoxStyle.Information, Me.Text) : TextBoxCompany.Focus() : Exit Sub
        If Val(TextBoxTemplate.Tag) = 0 Then MsgBox("Select the Template", MsgBoxStyle.Information, Me.Text) : TextBoxTemplate.Focus() : Exit Sub
        Try
            Dim Company As New WovenServ.SqlParameter, Zero As New WovenServ.SqlParameter
            Company.ParameterName = "@Company_Id" : Company.DbType = WovenServ.DbType.Int64 : Company.Value = Val(TextBoxCompany.Tag)
            Zero.ParameterName = "@ZeroSales" : Zero.DbType = WovenServ.DbType.Int32 : Zero.Value = IIf(ZeroSales, 1, 0)
            Dim Params() As WovenServ.SqlParameter = {Company, Zero}
            ' The procedure's result comes back as an XML document; its OuterXml text is turned
            ' into a DataSet here.
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Promotional_Mail_Customers", Params).OuterXml, "")
            If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text) : Exit Sub
            For Each Dr As DataRow In Ds.Tables(0).Rows
                ' Each customer is added ticked (cell 0 True), with the name in cell 1 and the
                ' mail id in cell 2; Send reads the same positions.
                GridCustomer.Rows.Add(True, Trim(Dr("Customer_Name")), Trim(Dr("EmailId")))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click
        If Val(TextBoxTemplate.Tag) = 0 Then MsgBox("Select the Template", MsgBoxStyle.Information, Me.Text) : TextBoxTemplate.Focus() : Exit Sub
        If Trim(TextBoxSubject.Text) = "" Then MsgBox("Type the Subject ", MsgBoxStyle.Information, Me.Text) : TextBoxSubject.Focus() : Exit Sub
        ' A row is picked when its first cell converts to True; rows the user unticked are left
        ' out.
        Dim Picked = GridCustomer.Rows.Cast(Of DataGridViewRow).Where(Function(r) CBool(r.Cells(0).Value)).ToList()
        If Picked.Count = 0 Then MsgBox("Select the Customers to Mail", MsgBoxStyle.Information, Me.Text) : Exit Sub
        Try
            ' A single Outlook application object serves the whole run, and each customer gets a
            ' separate mail, so no mail has more than one recipient.
            Dim oApp As New Outlook.Application
            For Each R In Picked
                Dim Mail As Outlook.MailItem = oApp.CreateItem(Outlook.OlItemType.olMailItem)
                Mail.To = R.Cells(2).Value
                Mail.Subject = Trim(TextBoxSubject.Text)
                ' The greeting takes the name cell, so a customer named "Customer1" gets "Dear
                ' Customer1," then a blank line, then the content.
                Mail.Body = "Dear " & R.Cells(1).Value & "," & vbCrLf & vbCrLf & RichTextBoxContent.Text
                Mail.Send()
            Next
            ' Reached only when every Send call returned without an exception; an exception
            ' partway through skips this count, and the mails sent before it are not recalled.
            MsgBox("Mail Successfully Send to " & Picked.Count & " Customer(s)", MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' Cancel returns the screen to the state it has when it opens.
        Init()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
