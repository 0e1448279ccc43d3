Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CRMDashboard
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
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.LabelFromDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelToDate = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.ButtonShow = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GridDashboard = New AxFPSpreadADO.AxfpSpread()
        CType(Me.GridDashboard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCaption.Location = New System.Drawing.Point(0, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(600, 32)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "CRM Dashboard"
        '
        'LabelFromDate
        '
        Me.LabelFromDate.Location = New System.Drawing.Point(12, 48)
        Me.LabelFromDate.Name = "LabelFromDate"
        Me.LabelFromDate.Size = New System.Drawing.Size(70, 20)
        Me.LabelFromDate.TabIndex = 1
        Me.LabelFromDate.Text = "From Date"
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(85, 45)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerFromDate.TabIndex = 2
        '
        'LabelToDate
        '
        Me.LabelToDate.Location = New System.Drawing.Point(210, 48)
        Me.LabelToDate.Name = "LabelToDate"
        Me.LabelToDate.Size = New System.Drawing.Size(60, 20)
        Me.LabelToDate.TabIndex = 3
        Me.LabelToDate.Text = "To Date"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(270, 45)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerToDate.TabIndex = 4
        '
        'ButtonShow
        '
        Me.ButtonShow.Location = New System.Drawing.Point(400, 42)
        Me.ButtonShow.Name = "ButtonShow"
        Me.ButtonShow.Size = New System.Drawing.Size(90, 28)
        Me.ButtonShow.TabIndex = 5
        Me.ButtonShow.Text = "Show"
        Me.ButtonShow.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(498, 42)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(90, 28)
        Me.ButtonClose.TabIndex = 6
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'GridDashboard
        '
        Me.GridDashboard.Location = New System.Drawing.Point(12, 80)
        Me.GridDashboard.Name = "GridDashboard"
        Me.GridDashboard.Size = New System.Drawing.Size(576, 200)
        Me.GridDashboard.TabIndex = 7
        '
        'CRMDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(600, 292)
        Me.Controls.Add(Me.GridDashboard)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonShow)
        Me.Controls.Add(Me.DateTimePickerToDate)
        Me.Controls.Add(Me.LabelToDate)
        Me.Controls.Add(Me.DateTimePickerFromDate)
        Me.Controls.Add(Me.LabelFromDate)
        Me.Controls.Add(Me.LabelCaption)
        Me.KeyPreview = True
        Me.Name = "CRMDashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CRM->CRM Dashboard"
        CType(Me.GridDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents LabelFromDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelToDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonShow As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents GridDashboard As AxFPSpreadADO.AxfpSpread
End Class
End Namespace
