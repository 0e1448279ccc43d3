Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LedgerPrint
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
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxProduct As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents GridDtls As System.Windows.Forms.DataGridView

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.TextBoxProduct = New System.Windows.Forms.TextBox
        Me.TextBoxSerialNo = New System.Windows.Forms.TextBox
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GridDtls = New System.Windows.Forms.DataGridView
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Labels
        '
        Me.Label1.AutoSize = True : Me.Label1.Location = New System.Drawing.Point(12, 15) : Me.Label1.Name = "Label1" : Me.Label1.Text = "From Date"
        Me.Label2.AutoSize = True : Me.Label2.Location = New System.Drawing.Point(222, 15) : Me.Label2.Name = "Label2" : Me.Label2.Text = "To Date"
        Me.Label3.AutoSize = True : Me.Label3.Location = New System.Drawing.Point(412, 15) : Me.Label3.Name = "Label3" : Me.Label3.Text = "Serial No"
        Me.Label4.AutoSize = True : Me.Label4.Location = New System.Drawing.Point(12, 45) : Me.Label4.Name = "Label4" : Me.Label4.Text = "Company"
        Me.Label5.AutoSize = True : Me.Label5.Location = New System.Drawing.Point(412, 45) : Me.Label5.Name = "Label5" : Me.Label5.Text = "Product"
        '
        'DateTimePickerFromDate / DateTimePickerToDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy" : Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(90, 12) : Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(110, 20) : Me.DateTimePickerFromDate.TabIndex = 0
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy" : Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(280, 12) : Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(110, 20) : Me.DateTimePickerToDate.TabIndex = 1
        '
        'TextBoxSerialNo
        '
        Me.TextBoxSerialNo.Location = New System.Drawing.Point(460, 12) : Me.TextBoxSerialNo.Name = "TextBoxSerialNo"
        Me.TextBoxSerialNo.Size = New System.Drawing.Size(150, 20) : Me.TextBoxSerialNo.TabIndex = 2
        '
        'TextBoxCompany / TextBoxProduct (F2: help)
        '
        Me.TextBoxCompany.Location = New System.Drawing.Point(90, 42) : Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(300, 20) : Me.TextBoxCompany.TabIndex = 3
        Me.TextBoxProduct.Location = New System.Drawing.Point(460, 42) : Me.TextBoxProduct.Name = "TextBoxProduct"
        Me.TextBoxProduct.Size = New System.Drawing.Size(300, 20) : Me.TextBoxProduct.TabIndex = 4
        '
        'Buttons
        '
        Me.ButtonLoad.Location = New System.Drawing.Point(460, 72) : Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(90, 25) : Me.ButtonLoad.TabIndex = 5 : Me.ButtonLoad.Text = "&Load"
        Me.ButtonShowReport.Location = New System.Drawing.Point(565, 72) : Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(90, 25) : Me.ButtonShowReport.TabIndex = 6 : Me.ButtonShowReport.Text = "&Print"
        Me.ButtonCancel.Location = New System.Drawing.Point(670, 72) : Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(90, 25) : Me.ButtonCancel.TabIndex = 7 : Me.ButtonCancel.Text = "&Clear"
        '
        'GridDtls
        '
        Me.GridDtls.AllowUserToAddRows = False : Me.GridDtls.AllowUserToDeleteRows = False : Me.GridDtls.ReadOnly = True
        Me.GridDtls.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridDtls.Location = New System.Drawing.Point(12, 105) : Me.GridDtls.Name = "GridDtls"
        Me.GridDtls.Size = New System.Drawing.Size(760, 345) : Me.GridDtls.TabIndex = 8
        '
        'LedgerPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.DateTimePickerFromDate, Me.DateTimePickerToDate, Me.TextBoxSerialNo, Me.TextBoxCompany, Me.TextBoxProduct, Me.ButtonLoad, Me.ButtonShowReport, Me.ButtonCancel, Me.GridDtls})
        Me.Name = "LedgerPrint"
        Me.Text = "Track Product"
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
