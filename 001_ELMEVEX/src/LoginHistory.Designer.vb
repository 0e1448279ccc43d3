Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LoginHistory
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents LabelUser As System.Windows.Forms.Label
    Friend WithEvents TextBoxUser As System.Windows.Forms.TextBox
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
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
        Me.LabelUser = New System.Windows.Forms.Label()
        Me.TextBoxUser = New System.Windows.Forms.TextBox()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.ButtonLoad = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.GridDtls = New AxFPSpreadADO.AxfpSpread()
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'LabelUser
        Me.LabelUser.Location = New System.Drawing.Point(12, 15)
        Me.LabelUser.Name = "LabelUser"
        Me.LabelUser.Size = New System.Drawing.Size(70, 15)
        Me.LabelUser.Text = "User"
        'TextBoxUser
        Me.TextBoxUser.Location = New System.Drawing.Point(88, 12)
        Me.TextBoxUser.Name = "TextBoxUser"
        Me.TextBoxUser.Size = New System.Drawing.Size(250, 21)
        Me.TextBoxUser.TabIndex = 0
        'LabelDate
        Me.LabelDate.Location = New System.Drawing.Point(12, 42)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(70, 15)
        Me.LabelDate.Text = "Date"
        'DateTimePickerFromDate
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(88, 39)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerFromDate.TabIndex = 1
        'DateTimePickerToDate
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(194, 39)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerToDate.TabIndex = 2
        'ButtonLoad
        Me.ButtonLoad.Location = New System.Drawing.Point(350, 37)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(75, 25)
        Me.ButtonLoad.TabIndex = 3
        Me.ButtonLoad.Text = "Load"
        'ButtonCancel
        Me.ButtonCancel.Location = New System.Drawing.Point(431, 37)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 25)
        Me.ButtonCancel.TabIndex = 4
        Me.ButtonCancel.Text = "Clear"
        'ButtonExit
        Me.ButtonExit.Location = New System.Drawing.Point(512, 37)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 25)
        Me.ButtonExit.TabIndex = 5
        Me.ButtonExit.Text = "Exit"
        'GridDtls
        Me.GridDtls.Location = New System.Drawing.Point(12, 72)
        Me.GridDtls.Name = "GridDtls"
        Me.GridDtls.Size = New System.Drawing.Size(660, 330)
        Me.GridDtls.TabIndex = 6
        'LoginHistory
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(684, 414)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelUser, Me.TextBoxUser, Me.LabelDate, Me.DateTimePickerFromDate, Me.DateTimePickerToDate, Me.ButtonLoad, Me.ButtonCancel, Me.ButtonExit, Me.GridDtls})
        Me.KeyPreview = True
        Me.Name = "LoginHistory"
        Me.Text = "Log In & Log Out History"
        CType(Me.GridDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
