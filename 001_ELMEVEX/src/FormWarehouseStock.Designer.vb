Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormWarehouseStock
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelWarehouse As System.Windows.Forms.Label
    Friend WithEvents TextBoxWarehouse As System.Windows.Forms.TextBox
    Friend WithEvents LabelItem As System.Windows.Forms.Label
    Friend WithEvents TextBoxItem As System.Windows.Forms.TextBox
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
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
        Me.LabelWarehouse = New System.Windows.Forms.Label()
        Me.TextBoxWarehouse = New System.Windows.Forms.TextBox()
        Me.LabelItem = New System.Windows.Forms.Label()
        Me.TextBoxItem = New System.Windows.Forms.TextBox()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.ButtonLoad = New System.Windows.Forms.Button()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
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
        'LabelWarehouse
        Me.LabelWarehouse.Location = New System.Drawing.Point(350, 15)
        Me.LabelWarehouse.Name = "LabelWarehouse"
        Me.LabelWarehouse.Size = New System.Drawing.Size(70, 15)
        Me.LabelWarehouse.Text = "Warehouse"
        'TextBoxWarehouse
        Me.TextBoxWarehouse.Location = New System.Drawing.Point(426, 12)
        Me.TextBoxWarehouse.Name = "TextBoxWarehouse"
        Me.TextBoxWarehouse.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxWarehouse.TabIndex = 1
        'LabelItem
        Me.LabelItem.Location = New System.Drawing.Point(12, 42)
        Me.LabelItem.Name = "LabelItem"
        Me.LabelItem.Size = New System.Drawing.Size(70, 15)
        Me.LabelItem.Text = "Item"
        'TextBoxItem
        Me.TextBoxItem.Location = New System.Drawing.Point(88, 39)
        Me.TextBoxItem.Name = "TextBoxItem"
        Me.TextBoxItem.Size = New System.Drawing.Size(250, 21)
        Me.TextBoxItem.TabIndex = 2
        'LabelDate
        Me.LabelDate.Location = New System.Drawing.Point(350, 42)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(70, 15)
        Me.LabelDate.Text = "As On"
        'DateTimePickerToDate
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(426, 39)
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
        'GridDtls
        Me.GridDtls.Location = New System.Drawing.Point(12, 98)
        Me.GridDtls.Name = "GridDtls"
        Me.GridDtls.Size = New System.Drawing.Size(760, 340)
        Me.GridDtls.TabIndex = 8
        Me.GridDtls.MaxCols = 9
        Me.GridDtls.MaxRows = 0
        'FormWarehouseStock
        Me.ClientSize = New System.Drawing.Size(784, 450)
        Me.Controls.Add(Me.LabelCompany)
        Me.Controls.Add(Me.TextBoxCompany)
        Me.Controls.Add(Me.LabelWarehouse)
        Me.Controls.Add(Me.TextBoxWarehouse)
        Me.Controls.Add(Me.LabelItem)
        Me.Controls.Add(Me.TextBoxItem)
        Me.Controls.Add(Me.LabelDate)
        Me.Controls.Add(Me.DateTimePickerToDate)
        Me.Controls.Add(Me.ButtonLoad)
        Me.Controls.Add(Me.ButtonShowReport)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.GridDtls)
        Me.KeyPreview = True
        Me.Name = "FormWarehouseStock"
        Me.Text = "Warehouse wise Stock"
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
