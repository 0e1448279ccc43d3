Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormInvoiceAgeingReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.LabelAsOn = New System.Windows.Forms.Label()
        Me.DateTimePickerAsOn = New System.Windows.Forms.DateTimePicker()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GridAgeing = New AxFPSpreadADO.AxfpSpread()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.TextBoxTotal = New System.Windows.Forms.TextBox()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        CType(Me.GridAgeing, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(929, 35)
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(-1, -1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(929, 35)
        Me.LabelCaption.Text = "Invoice Ageing Report"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelName, Me.TextBoxName, Me.LabelCompany, Me.TextBoxCompany,
            Me.LabelAsOn, Me.DateTimePickerAsOn, Me.btnLoad, Me.ButtonShowReport, Me.ButtonCancel, Me.GridAgeing, Me.LabelTotal, Me.TextBoxTotal})
        Me.PanelBody.Location = New System.Drawing.Point(0, 34)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(929, 462)
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Location = New System.Drawing.Point(4, 12)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Text = "Customer Name"
        '
        'TextBoxName
        '
        Me.TextBoxName.Location = New System.Drawing.Point(110, 9)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(274, 20)
        Me.TextBoxName.TabIndex = 0
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Location = New System.Drawing.Point(400, 12)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Text = "Company"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Location = New System.Drawing.Point(474, 9)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(274, 20)
        Me.TextBoxCompany.TabIndex = 1
        '
        'LabelAsOn
        '
        Me.LabelAsOn.AutoSize = True
        Me.LabelAsOn.Location = New System.Drawing.Point(4, 48)
        Me.LabelAsOn.Name = "LabelAsOn"
        Me.LabelAsOn.Text = "As On Date"
        '
        'DateTimePickerAsOn
        '
        Me.DateTimePickerAsOn.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerAsOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerAsOn.Location = New System.Drawing.Point(110, 44)
        Me.DateTimePickerAsOn.Name = "DateTimePickerAsOn"
        Me.DateTimePickerAsOn.Size = New System.Drawing.Size(98, 21)
        Me.DateTimePickerAsOn.TabIndex = 2
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(632, 43)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnLoad.TabIndex = 3
        Me.btnLoad.Text = "Load"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.Location = New System.Drawing.Point(728, 43)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowReport.TabIndex = 4
        Me.ButtonShowReport.Text = "Print"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(826, 43)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 5
        Me.ButtonCancel.Text = "Cancel"
        '
        'GridAgeing
        '
        Me.GridAgeing.Location = New System.Drawing.Point(4, 80)
        Me.GridAgeing.Name = "GridAgeing"
        Me.GridAgeing.Size = New System.Drawing.Size(919, 343)
        Me.GridAgeing.TabIndex = 6
        '
        'LabelTotal
        '
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.Location = New System.Drawing.Point(660, 432)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Text = "Total"
        '
        'TextBoxTotal
        '
        Me.TextBoxTotal.Location = New System.Drawing.Point(728, 429)
        Me.TextBoxTotal.Name = "TextBoxTotal"
        Me.TextBoxTotal.ReadOnly = True
        Me.TextBoxTotal.Size = New System.Drawing.Size(173, 20)
        Me.TextBoxTotal.TabIndex = 7
        Me.TextBoxTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormInvoiceAgeingReport
        '
        Me.ClientSize = New System.Drawing.Size(929, 497)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KeyPreview = True
        Me.Name = "FormInvoiceAgeingReport"
        Me.Text = "Invoice Ageing Report"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        CType(Me.GridAgeing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelAsOn As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerAsOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GridAgeing As AxFPSpreadADO.AxfpSpread
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotal As System.Windows.Forms.TextBox
End Class
End Namespace
