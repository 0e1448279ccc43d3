Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSalesRegisterMonthWise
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
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelFiscalYear = New System.Windows.Forms.Label()
        Me.CmbFiscalYear = New System.Windows.Forms.ComboBox()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.SteelBlue
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(460, 32)
        '
        'LabelCaption
        '
        Me.LabelCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCaption.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.ForeColor = System.Drawing.Color.White
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Text = "Month Wise Sales Register"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelFiscalYear)
        Me.PanelBody.Controls.Add(Me.CmbFiscalYear)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Name = "PanelBody"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.Text = "Company Name"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Location = New System.Drawing.Point(140, 18)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(290, 20)
        Me.TextBoxCompany.TabIndex = 0
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.Location = New System.Drawing.Point(20, 50)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(110, 20)
        Me.LabelCustomerName.Text = "Customer"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Location = New System.Drawing.Point(140, 48)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(290, 20)
        Me.TextBoxCustomer.TabIndex = 1
        '
        'LabelFiscalYear
        '
        Me.LabelFiscalYear.Location = New System.Drawing.Point(20, 80)
        Me.LabelFiscalYear.Name = "LabelFiscalYear"
        Me.LabelFiscalYear.Size = New System.Drawing.Size(110, 20)
        Me.LabelFiscalYear.Text = "Fiscal Year"
        '
        'CmbFiscalYear
        '
        Me.CmbFiscalYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFiscalYear.Location = New System.Drawing.Point(140, 78)
        Me.CmbFiscalYear.Name = "CmbFiscalYear"
        Me.CmbFiscalYear.Size = New System.Drawing.Size(150, 21)
        Me.CmbFiscalYear.TabIndex = 2
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.Location = New System.Drawing.Point(140, 120)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(90, 26)
        Me.ButtonShowReport.TabIndex = 3
        Me.ButtonShowReport.Text = "Print"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(240, 120)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(90, 26)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Clear"
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(340, 120)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(90, 26)
        Me.ButtonExit.TabIndex = 5
        Me.ButtonExit.Text = "Exit"
        '
        'FormSalesRegisterMonthWise
        '
        Me.ClientSize = New System.Drawing.Size(460, 200)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormSalesRegisterMonthWise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Month Wise Sales Register"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelFiscalYear As System.Windows.Forms.Label
    Friend WithEvents CmbFiscalYear As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
End Namespace
