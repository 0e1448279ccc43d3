Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPromotionalMail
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
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.LabelTemplate = New System.Windows.Forms.Label
        Me.TextBoxTemplate = New System.Windows.Forms.TextBox
        Me.LabelSubject = New System.Windows.Forms.Label
        Me.TextBoxSubject = New System.Windows.Forms.TextBox
        Me.RichTextBoxContent = New System.Windows.Forms.RichTextBox
        Me.GridCustomer = New System.Windows.Forms.DataGridView
        Me.ColSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ColCustomer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEmailId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.ButtonSend = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        CType(Me.GridCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCaption
        '
        Me.LabelCaption.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelCaption.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.ForeColor = System.Drawing.Color.White
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(640, 28)
        Me.LabelCaption.Text = "Promotional Mail"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labels and boxes
        '
        Me.LabelCompany.Location = New System.Drawing.Point(12, 40)
        Me.LabelCompany.Size = New System.Drawing.Size(80, 20)
        Me.LabelCompany.Text = "Company"
        Me.TextBoxCompany.Location = New System.Drawing.Point(96, 38)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(300, 20)
        Me.LabelTemplate.Location = New System.Drawing.Point(12, 66)
        Me.LabelTemplate.Size = New System.Drawing.Size(80, 20)
        Me.LabelTemplate.Text = "Template"
        Me.TextBoxTemplate.Location = New System.Drawing.Point(96, 64)
        Me.TextBoxTemplate.Name = "TextBoxTemplate"
        Me.TextBoxTemplate.Size = New System.Drawing.Size(300, 20)
        Me.LabelSubject.Location = New System.Drawing.Point(12, 92)
        Me.LabelSubject.Size = New System.Drawing.Size(80, 20)
        Me.LabelSubject.Text = "Subject"
        Me.TextBoxSubject.Location = New System.Drawing.Point(96, 90)
        Me.TextBoxSubject.Name = "TextBoxSubject"
        Me.TextBoxSubject.Size = New System.Drawing.Size(300, 20)
        Me.RichTextBoxContent.Location = New System.Drawing.Point(12, 118)
        Me.RichTextBoxContent.Name = "RichTextBoxContent"
        Me.RichTextBoxContent.Size = New System.Drawing.Size(616, 110)
        '
        'GridCustomer
        '
        Me.GridCustomer.AllowUserToAddRows = False
        Me.GridCustomer.AllowUserToDeleteRows = False
        Me.GridCustomer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSelect, Me.ColCustomer, Me.ColEmailId})
        Me.GridCustomer.Location = New System.Drawing.Point(12, 236)
        Me.GridCustomer.Name = "GridCustomer"
        Me.GridCustomer.RowHeadersVisible = False
        Me.GridCustomer.Size = New System.Drawing.Size(616, 200)
        Me.ColSelect.HeaderText = "Select"
        Me.ColSelect.Name = "ColSelect"
        Me.ColSelect.Width = 50
        Me.ColCustomer.HeaderText = "Customer"
        Me.ColCustomer.Name = "ColCustomer"
        Me.ColCustomer.ReadOnly = True
        Me.ColCustomer.Width = 300
        Me.ColEmailId.HeaderText = "EmailId"
        Me.ColEmailId.Name = "ColEmailId"
        Me.ColEmailId.ReadOnly = True
        Me.ColEmailId.Width = 240
        '
        'Buttons
        '
        Me.ButtonLoad.Location = New System.Drawing.Point(410, 62)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(75, 24)
        Me.ButtonLoad.Text = "&Load"
        Me.ButtonSend.Location = New System.Drawing.Point(391, 444)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(75, 24)
        Me.ButtonSend.Text = "&Send"
        Me.ButtonCancel.Location = New System.Drawing.Point(472, 444)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 24)
        Me.ButtonCancel.Text = "&Clear"
        Me.ButtonExit.Location = New System.Drawing.Point(553, 444)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 24)
        Me.ButtonExit.Text = "E&xit"
        '
        'FormPromotionalMail
        '
        Me.ClientSize = New System.Drawing.Size(640, 478)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonExit, Me.ButtonCancel, Me.ButtonSend, Me.ButtonLoad, Me.GridCustomer, Me.RichTextBoxContent, Me.TextBoxSubject, Me.LabelSubject, Me.TextBoxTemplate, Me.LabelTemplate, Me.TextBoxCompany, Me.LabelCompany, Me.LabelCaption})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormPromotionalMail"
        Me.Text = "Promotional Mail"
        CType(Me.GridCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelTemplate As System.Windows.Forms.Label
    Friend WithEvents TextBoxTemplate As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents TextBoxSubject As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBoxContent As System.Windows.Forms.RichTextBox
    Friend WithEvents GridCustomer As System.Windows.Forms.DataGridView
    Friend WithEvents ColSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColCustomer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEmailId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonSend As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
End Namespace
