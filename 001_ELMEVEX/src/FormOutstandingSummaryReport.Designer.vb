Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormOutstandingSummaryReport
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
        Me.LabelSupplierName = New System.Windows.Forms.Label()
        Me.TextBoxSupplier = New System.Windows.Forms.TextBox()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox()
        Me.LabelDateType = New System.Windows.Forms.Label()
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GridOutstanding = New AxFPSpreadADO.AxfpSpread()
        Me.LabelTotal = New System.Windows.Forms.Label()
        Me.TextBoxTotal = New System.Windows.Forms.TextBox()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDateSelection.SuspendLayout()
        CType(Me.GridOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LabelCaption.Text = "Outstanding Payments"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelSupplierName, Me.TextBoxSupplier, Me.LabelCompany, Me.TextBoxCompany,
            Me.GroupBoxDateSelection, Me.ButtonShowReport, Me.ButtonCancel, Me.GridOutstanding, Me.LabelTotal, Me.TextBoxTotal})
        Me.PanelBody.Location = New System.Drawing.Point(0, 34)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(929, 462)
        '
        'LabelSupplierName
        '
        Me.LabelSupplierName.AutoSize = True
        Me.LabelSupplierName.Location = New System.Drawing.Point(4, 12)
        Me.LabelSupplierName.Name = "LabelSupplierName"
        Me.LabelSupplierName.Text = "Supplier Name"
        '
        'TextBoxSupplier
        '
        Me.TextBoxSupplier.Location = New System.Drawing.Point(96, 9)
        Me.TextBoxSupplier.Name = "TextBoxSupplier"
        Me.TextBoxSupplier.Size = New System.Drawing.Size(274, 20)
        Me.TextBoxSupplier.TabIndex = 0
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Location = New System.Drawing.Point(383, 12)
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
        'GroupBoxDateSelection
        '
        Me.GroupBoxDateSelection.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelDateType, Me.ComboBoxDateType, Me.LabelDate,
            Me.DateTimePickerFromDate, Me.LabelTo, Me.DateTimePickerToDate, Me.btnLoad})
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(4, 40)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(919, 52)
        Me.GroupBoxDateSelection.TabIndex = 2
        Me.GroupBoxDateSelection.Text = "Date Selection"
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.Location = New System.Drawing.Point(4, 22)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(94, 18)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(130, 23)
        Me.ComboBoxDateType.TabIndex = 3
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.Location = New System.Drawing.Point(260, 22)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Text = "From Date"
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(347, 18)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(93, 21)
        Me.DateTimePickerFromDate.TabIndex = 4
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.Location = New System.Drawing.Point(445, 22)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Text = "To Date"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(510, 18)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(98, 21)
        Me.DateTimePickerToDate.TabIndex = 5
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(632, 17)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnLoad.TabIndex = 6
        Me.btnLoad.Text = "Load"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.Location = New System.Drawing.Point(728, 98)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowReport.TabIndex = 7
        Me.ButtonShowReport.Text = "Print"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(826, 98)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "Cancel"
        '
        'GridOutstanding
        '
        Me.GridOutstanding.Location = New System.Drawing.Point(4, 128)
        Me.GridOutstanding.Name = "GridOutstanding"
        Me.GridOutstanding.Size = New System.Drawing.Size(919, 295)
        Me.GridOutstanding.TabIndex = 9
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
        Me.TextBoxTotal.TabIndex = 10
        Me.TextBoxTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormOutstandingSummaryReport
        '
        Me.ClientSize = New System.Drawing.Size(929, 497)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KeyPreview = True
        Me.Name = "FormOutstandingSummaryReport"
        Me.Text = "Outstanding Payments"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        CType(Me.GridOutstanding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelSupplierName As System.Windows.Forms.Label
    Friend WithEvents TextBoxSupplier As System.Windows.Forms.TextBox
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GridOutstanding As AxFPSpreadADO.AxfpSpread
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotal As System.Windows.Forms.TextBox
End Class
End Namespace
