Namespace ELMEVEX
Partial Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Chckb2b As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ChckB2CL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents AxfpSpread1 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread2 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread3 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabGSTR1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GridVoucherCLFC As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridVoucherDTL As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2BSEZ As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2CL As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GridB2CS As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GridCdnr As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridCdnur As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridHSN As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents GridHSNHypl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents GridDocSmy As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents GridDocSmyHypl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents GridExemp As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread4 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread5 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridAxfpSpread4 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread6 As AxFPUSpreadADO.AxfpSpread

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.BtnExcel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(150, 7)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(242, 21)
        Me.TextBoxCompany.TabIndex = 1
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.Location = New System.Drawing.Point(398, 10)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 2
        Me.LabelDate.Text = "From Date"
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(469, 7)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(91, 21)
        Me.DateTimePickerFromDate.TabIndex = 3
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.Location = New System.Drawing.Point(566, 10)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 4
        Me.LabelTo.Text = "To Date"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(622, 7)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 5
        '
        'BtnExcel
        '
        Me.BtnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExcel.Location = New System.Drawing.Point(722, 5)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(110, 25)
        Me.BtnExcel.TabIndex = 6
        Me.BtnExcel.Text = "Export to Excel"
        '
        'FrmExcelExportGSTR2A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(845, 40)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxCompany)
        Me.Controls.Add(Me.LabelDate)
        Me.Controls.Add(Me.DateTimePickerFromDate)
        Me.Controls.Add(Me.LabelTo)
        Me.Controls.Add(Me.DateTimePickerToDate)
        Me.Controls.Add(Me.BtnExcel)
        Me.KeyPreview = True
        Me.Name = "FrmExcelExportGSTR2A"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel to Export"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
