Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSOproductstatusReport
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelItem As System.Windows.Forms.Label
    Friend WithEvents TextBoxItem As System.Windows.Forms.TextBox
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ComboBoxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents GridDtls As AxFPSpreadADO.AxfpSpread

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer; plain layout of the controls the code uses.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.LabelItem = New System.Windows.Forms.Label()
        Me.TextBoxItem = New System.Windows.Forms.TextBox()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.ButtonLoad = New System.Windows.Forms.Button()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ComboBoxStatus = New System.Windows.Forms.ComboBox()
        Me.GridDtls = New AxFPSpreadADO.AxfpSpread()
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'LabelCompany
        Me.LabelCompany.Location = New System.Drawing.Point(12, 15)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(70, 15)
        Me.LabelCompany.Text = "Company"
        'TextBoxCompany
        Me.TextBoxCompany.Location = New System.Drawing.Point(88, 12)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(250, 21)
        Me.TextBoxCompany.TabIndex = 0
        'LabelItem
        Me.LabelItem.Location = New System.Drawing.Point(12, 42)
        Me.LabelItem.Name = "LabelItem"
        Me.LabelItem.Size = New System.Drawing.Size(70, 15)
        Me.LabelItem.Text = "Item"
        'TextBoxItem
        Me.TextBoxItem.Location = New System.Drawing.Point(88, 39)
        Me.TextBoxItem.Name = "TextBoxItem"
        Me.TextBoxItem.Size = New System.Drawing.Size(250, 21)
        Me.TextBoxItem.TabIndex = 1
        'LabelDate
        Me.LabelDate.Location = New System.Drawing.Point(12, 69)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(70, 15)
        Me.LabelDate.Text = "Date"
        'DateTimePickerFromDate
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(88, 66)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerFromDate.TabIndex = 2
        'DateTimePickerToDate
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(194, 66)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerToDate.TabIndex = 3
        'ButtonLoad
        Me.ButtonLoad.Location = New System.Drawing.Point(390, 64)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(75, 25)
        Me.ButtonLoad.TabIndex = 4
        Me.ButtonLoad.Text = "Load"
        'ButtonShowReport
        Me.ButtonShowReport.Location = New System.Drawing.Point(471, 64)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 25)
        Me.ButtonShowReport.TabIndex = 5
        Me.ButtonShowReport.Text = "Print"
        'ButtonCancel
        Me.ButtonCancel.Location = New System.Drawing.Point(552, 64)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 25)
        Me.ButtonCancel.TabIndex = 6
        Me.ButtonCancel.Text = "Clear"
        'ButtonExit
        Me.ButtonExit.Location = New System.Drawing.Point(633, 64)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 25)
        Me.ButtonExit.TabIndex = 7
        Me.ButtonExit.Text = "Exit"
        'LabelStatus
        Me.LabelStatus.Location = New System.Drawing.Point(350, 15)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(50, 15)
        Me.LabelStatus.Text = "Status"
        'ComboBoxStatus
        Me.ComboBoxStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatus.Items.AddRange(New Object() {"All", "Pending", "Completed"})
        Me.ComboBoxStatus.Location = New System.Drawing.Point(406, 12)
        Me.ComboBoxStatus.Name = "ComboBoxStatus"
        Me.ComboBoxStatus.Size = New System.Drawing.Size(100, 21)
        Me.ComboBoxStatus.TabIndex = 8
        'GridDtls
        Me.GridDtls.Location = New System.Drawing.Point(12, 98)
        Me.GridDtls.Name = "GridDtls"
        Me.GridDtls.Size = New System.Drawing.Size(760, 340)
        Me.GridDtls.TabIndex = 9
        Me.GridDtls.MaxRows = 0
        'FormSOproductstatusReport
        Me.ClientSize = New System.Drawing.Size(784, 450)
        Me.Controls.Add(Me.LabelCompany)
        Me.Controls.Add(Me.TextBoxCompany)
        Me.Controls.Add(Me.LabelItem)
        Me.Controls.Add(Me.TextBoxItem)
        Me.Controls.Add(Me.LabelDate)
        Me.Controls.Add(Me.DateTimePickerFromDate)
        Me.Controls.Add(Me.DateTimePickerToDate)
        Me.Controls.Add(Me.ButtonLoad)
        Me.Controls.Add(Me.ButtonShowReport)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.LabelStatus)
        Me.Controls.Add(Me.ComboBoxStatus)
        Me.Controls.Add(Me.GridDtls)
        Me.KeyPreview = True
        Me.Name = "FormSOproductstatusReport"
        Me.Text = "Item Wise Tracking"
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
