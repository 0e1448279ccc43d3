Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePass
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.LabelOld = New System.Windows.Forms.Label()
        Me.txtOldPassword = New System.Windows.Forms.TextBox()
        Me.LabelNew = New System.Windows.Forms.Label()
        Me.txtNewPassword = New System.Windows.Forms.TextBox()
        Me.LabelConfirm = New System.Windows.Forms.Label()
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox()
        Me.cmdChange = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.LabelCode.Location = New System.Drawing.Point(15, 18) : Me.LabelCode.Name = "LabelCode" : Me.LabelCode.Size = New System.Drawing.Size(120, 18) : Me.LabelCode.Text = "User Code"
        Me.txtCode.Location = New System.Drawing.Point(140, 15) : Me.txtCode.Name = "txtCode" : Me.txtCode.Size = New System.Drawing.Size(180, 20) : Me.txtCode.TabIndex = 0
        Me.LabelName.Location = New System.Drawing.Point(15, 46) : Me.LabelName.Name = "LabelName" : Me.LabelName.Size = New System.Drawing.Size(120, 18) : Me.LabelName.Text = "User Name"
        Me.TxtName.Location = New System.Drawing.Point(140, 43) : Me.TxtName.Name = "TxtName" : Me.TxtName.Size = New System.Drawing.Size(180, 20) : Me.TxtName.ReadOnly = True : Me.TxtName.TabStop = False
        Me.LabelOld.Location = New System.Drawing.Point(15, 74) : Me.LabelOld.Name = "LabelOld" : Me.LabelOld.Size = New System.Drawing.Size(120, 18) : Me.LabelOld.Text = "Old Password"
        Me.txtOldPassword.Location = New System.Drawing.Point(140, 71) : Me.txtOldPassword.Name = "txtOldPassword" : Me.txtOldPassword.Size = New System.Drawing.Size(180, 20) : Me.txtOldPassword.PasswordChar = "*"c : Me.txtOldPassword.TabIndex = 1
        Me.LabelNew.Location = New System.Drawing.Point(15, 102) : Me.LabelNew.Name = "LabelNew" : Me.LabelNew.Size = New System.Drawing.Size(120, 18) : Me.LabelNew.Text = "New Password"
        Me.txtNewPassword.Location = New System.Drawing.Point(140, 99) : Me.txtNewPassword.Name = "txtNewPassword" : Me.txtNewPassword.Size = New System.Drawing.Size(180, 20) : Me.txtNewPassword.PasswordChar = "*"c : Me.txtNewPassword.TabIndex = 2
        Me.LabelConfirm.Location = New System.Drawing.Point(15, 130) : Me.LabelConfirm.Name = "LabelConfirm" : Me.LabelConfirm.Size = New System.Drawing.Size(120, 18) : Me.LabelConfirm.Text = "Confirm Password"
        Me.txtConfirmPassword.Location = New System.Drawing.Point(140, 127) : Me.txtConfirmPassword.Name = "txtConfirmPassword" : Me.txtConfirmPassword.Size = New System.Drawing.Size(180, 20) : Me.txtConfirmPassword.PasswordChar = "*"c : Me.txtConfirmPassword.TabIndex = 3
        Me.cmdChange.Location = New System.Drawing.Point(140, 162) : Me.cmdChange.Name = "cmdChange" : Me.cmdChange.Size = New System.Drawing.Size(85, 26) : Me.cmdChange.TabIndex = 4 : Me.cmdChange.Text = "&Change"
        Me.cmdExit.Location = New System.Drawing.Point(235, 162) : Me.cmdExit.Name = "cmdExit" : Me.cmdExit.Size = New System.Drawing.Size(85, 26) : Me.cmdExit.TabIndex = 5 : Me.cmdExit.Text = "E&xit"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 205)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelCode, Me.txtCode, Me.LabelName, Me.TxtName, Me.LabelOld, Me.txtOldPassword, Me.LabelNew, Me.txtNewPassword, Me.LabelConfirm, Me.txtConfirmPassword, Me.cmdChange, Me.cmdExit})
        Me.KeyPreview = True
        Me.Name = "frmChangePass"
        Me.Text = "Change Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents LabelOld As System.Windows.Forms.Label
    Friend WithEvents txtOldPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelNew As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelConfirm As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
End Namespace
