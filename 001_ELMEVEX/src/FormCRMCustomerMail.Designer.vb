Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCRMCustomerMail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.LabelCustomer = New System.Windows.Forms.Label
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.TextBoxTo = New System.Windows.Forms.TextBox
        Me.LabelCC = New System.Windows.Forms.Label
        Me.TextBoxCC = New System.Windows.Forms.TextBox
        Me.LabelSubject = New System.Windows.Forms.Label
        Me.TextBoxSubject = New System.Windows.Forms.TextBox
        Me.RichTextBoxBody = New System.Windows.Forms.RichTextBox
        Me.ButtonSend = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelCaption
        '
        Me.LabelCaption.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelCaption.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.ForeColor = System.Drawing.Color.White
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(560, 28)
        Me.LabelCaption.Text = "Email to Customer"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labels and boxes
        '
        Me.LabelCustomer.Location = New System.Drawing.Point(12, 40)
        Me.LabelCustomer.Size = New System.Drawing.Size(80, 20)
        Me.LabelCustomer.Text = "Customer"
        Me.TextBoxCustomer.Location = New System.Drawing.Point(96, 38)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(300, 20)
        Me.LabelTo.Location = New System.Drawing.Point(12, 66)
        Me.LabelTo.Size = New System.Drawing.Size(80, 20)
        Me.LabelTo.Text = "To"
        Me.TextBoxTo.Location = New System.Drawing.Point(96, 64)
        Me.TextBoxTo.Name = "TextBoxTo"
        Me.TextBoxTo.Size = New System.Drawing.Size(452, 20)
        Me.LabelCC.Location = New System.Drawing.Point(12, 92)
        Me.LabelCC.Size = New System.Drawing.Size(80, 20)
        Me.LabelCC.Text = "CC"
        Me.TextBoxCC.Location = New System.Drawing.Point(96, 90)
        Me.TextBoxCC.Name = "TextBoxCC"
        Me.TextBoxCC.Size = New System.Drawing.Size(452, 20)
        Me.LabelSubject.Location = New System.Drawing.Point(12, 118)
        Me.LabelSubject.Size = New System.Drawing.Size(80, 20)
        Me.LabelSubject.Text = "Subject"
        Me.TextBoxSubject.Location = New System.Drawing.Point(96, 116)
        Me.TextBoxSubject.Name = "TextBoxSubject"
        Me.TextBoxSubject.Size = New System.Drawing.Size(452, 20)
        Me.RichTextBoxBody.Location = New System.Drawing.Point(12, 144)
        Me.RichTextBoxBody.Name = "RichTextBoxBody"
        Me.RichTextBoxBody.Size = New System.Drawing.Size(536, 200)
        '
        'Buttons
        '
        Me.ButtonSend.Location = New System.Drawing.Point(311, 352)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(75, 24)
        Me.ButtonSend.Text = "&Send"
        Me.ButtonCancel.Location = New System.Drawing.Point(392, 352)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCancel.Text = "&Clear"
        Me.ButtonExit.Location = New System.Drawing.Point(473, 352)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 24)
        Me.ButtonExit.Text = "E&xit"
        '
        'FormCRMCustomerMail
        '
        Me.ClientSize = New System.Drawing.Size(560, 386)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonExit, Me.ButtonCancel, Me.ButtonSend, Me.RichTextBoxBody, Me.TextBoxSubject, Me.LabelSubject, Me.TextBoxCC, Me.LabelCC, Me.TextBoxTo, Me.LabelTo, Me.TextBoxCustomer, Me.LabelCustomer, Me.LabelCaption})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormCRMCustomerMail"
        Me.Text = "Email to Customer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTo As System.Windows.Forms.TextBox
    Friend WithEvents LabelCC As System.Windows.Forms.Label
    Friend WithEvents TextBoxCC As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents TextBoxSubject As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBoxBody As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonSend As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
End Namespace
