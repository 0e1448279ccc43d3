Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTradeLicenseExpiry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerAsOn As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxDays As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxStatus As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GridDtls As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePickerAsOn = New System.Windows.Forms.DateTimePicker
        Me.TextBoxDays = New System.Windows.Forms.TextBox
        Me.ComboBoxStatus = New System.Windows.Forms.ComboBox
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GridDtls = New System.Windows.Forms.DataGridView
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Labels
        '
        Me.Label1.AutoSize = True : Me.Label1.Location = New System.Drawing.Point(12, 15) : Me.Label1.Name = "Label1" : Me.Label1.Text = "As On"
        Me.Label2.AutoSize = True : Me.Label2.Location = New System.Drawing.Point(212, 15) : Me.Label2.Name = "Label2" : Me.Label2.Text = "Expiring within (days)"
        Me.Label3.AutoSize = True : Me.Label3.Location = New System.Drawing.Point(412, 15) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Status"
        '
        'DateTimePickerAsOn
        '
        Me.DateTimePickerAsOn.CustomFormat = "dd/MM/yyyy" : Me.DateTimePickerAsOn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerAsOn.Location = New System.Drawing.Point(70, 12) : Me.DateTimePickerAsOn.Name = "DateTimePickerAsOn"
        Me.DateTimePickerAsOn.Size = New System.Drawing.Size(110, 20) : Me.DateTimePickerAsOn.TabIndex = 0
        '
        'TextBoxDays
        '
        Me.TextBoxDays.Location = New System.Drawing.Point(340, 12) : Me.TextBoxDays.Name = "TextBoxDays"
        Me.TextBoxDays.Size = New System.Drawing.Size(50, 20) : Me.TextBoxDays.TabIndex = 1
        '
        'ComboBoxStatus
        '
        Me.ComboBoxStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStatus.Items.AddRange(New Object() {"All", "Expired", "Expiring", "Active"})
        Me.ComboBoxStatus.Location = New System.Drawing.Point(460, 12) : Me.ComboBoxStatus.Name = "ComboBoxStatus"
        Me.ComboBoxStatus.Size = New System.Drawing.Size(120, 21) : Me.ComboBoxStatus.TabIndex = 2
        '
        'Buttons
        '
        Me.ButtonLoad.Location = New System.Drawing.Point(595, 10) : Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(80, 25) : Me.ButtonLoad.TabIndex = 3 : Me.ButtonLoad.Text = "&Load"
        Me.ButtonCancel.Location = New System.Drawing.Point(685, 10) : Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(80, 25) : Me.ButtonCancel.TabIndex = 4 : Me.ButtonCancel.Text = "&Clear"
        '
        'GridDtls
        '
        Me.GridDtls.AllowUserToAddRows = False : Me.GridDtls.AllowUserToDeleteRows = False : Me.GridDtls.ReadOnly = True
        Me.GridDtls.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridDtls.Location = New System.Drawing.Point(12, 45) : Me.GridDtls.Name = "GridDtls"
        Me.GridDtls.Size = New System.Drawing.Size(760, 405) : Me.GridDtls.TabIndex = 5
        '
        'FormTradeLicenseExpiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.DateTimePickerAsOn, Me.TextBoxDays, Me.ComboBoxStatus, Me.ButtonLoad, Me.ButtonCancel, Me.GridDtls})
        Me.Name = "FormTradeLicenseExpiry"
        Me.Text = "Trade License Expiry Status"
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
