Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCustomerUserMaster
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
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.TextboxCode = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextboxName = New System.Windows.Forms.TextBox()
        Me.LabelPassword = New System.Windows.Forms.Label()
        Me.TextboxPassword = New System.Windows.Forms.TextBox()
        Me.LabelBranch = New System.Windows.Forms.Label()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelEmail = New System.Windows.Forms.Label()
        Me.TextBoxEmailid = New System.Windows.Forms.TextBox()
        Me.CheckboxActiveuser = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37) : Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top : Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Name = "tbrGeneral" : Me.tbrGeneral.ShowToolTips = True : Me.tbrGeneral.TabIndex = 0 : Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.ImageIndex = 0 : Me.ToolBarButton1.Name = "ToolBarButton1" : Me.ToolBarButton1.Tag = "Add" : Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton2.ImageIndex = 1 : Me.ToolBarButton2.Name = "ToolBarButton2" : Me.ToolBarButton2.Tag = "Edit" : Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton3.ImageIndex = 2 : Me.ToolBarButton3.Name = "ToolBarButton3" : Me.ToolBarButton3.Tag = "Delete" : Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton4.Name = "ToolBarButton4" : Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton5.ImageIndex = 3 : Me.ToolBarButton5.Name = "ToolBarButton5" : Me.ToolBarButton5.Tag = "Save" : Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton6.ImageIndex = 4 : Me.ToolBarButton6.Name = "ToolBarButton6" : Me.ToolBarButton6.Tag = "Mode" : Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton7.Name = "ToolBarButton7" : Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton8.ImageIndex = 5 : Me.ToolBarButton8.Name = "ToolBarButton8" : Me.ToolBarButton8.Tag = "Exit" : Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton9.ImageIndex = 6 : Me.ToolBarButton9.Name = "ToolBarButton9" : Me.ToolBarButton9.Tag = "Help" : Me.ToolBarButton9.Text = "Searc&h"
        Me.LabelCode.Location = New System.Drawing.Point(15, 63) : Me.LabelCode.Name = "LabelCode" : Me.LabelCode.Size = New System.Drawing.Size(120, 18) : Me.LabelCode.Text = "User Code"
        Me.TextboxCode.Location = New System.Drawing.Point(140, 60) : Me.TextboxCode.Name = "TextboxCode" : Me.TextboxCode.Size = New System.Drawing.Size(260, 20) : Me.TextboxCode.TabIndex = 1
        Me.LabelName.Location = New System.Drawing.Point(15, 91) : Me.LabelName.Name = "LabelName" : Me.LabelName.Size = New System.Drawing.Size(120, 18) : Me.LabelName.Text = "User Name"
        Me.TextboxName.Location = New System.Drawing.Point(140, 88) : Me.TextboxName.Name = "TextboxName" : Me.TextboxName.Size = New System.Drawing.Size(260, 20) : Me.TextboxName.TabIndex = 2
        Me.LabelPassword.Location = New System.Drawing.Point(15, 119) : Me.LabelPassword.Name = "LabelPassword" : Me.LabelPassword.Size = New System.Drawing.Size(120, 18) : Me.LabelPassword.Text = "Password"
        Me.TextboxPassword.Location = New System.Drawing.Point(140, 116) : Me.TextboxPassword.Name = "TextboxPassword" : Me.TextboxPassword.Size = New System.Drawing.Size(260, 20) : Me.TextboxPassword.TabIndex = 3 : Me.TextboxPassword.PasswordChar = "*"c
        Me.LabelBranch.Location = New System.Drawing.Point(15, 147) : Me.LabelBranch.Name = "LabelBranch" : Me.LabelBranch.Size = New System.Drawing.Size(120, 18) : Me.LabelBranch.Text = "Customer Branch"
        Me.TextBoxBranch.Location = New System.Drawing.Point(140, 144) : Me.TextBoxBranch.Name = "TextBoxBranch" : Me.TextBoxBranch.Size = New System.Drawing.Size(260, 20) : Me.TextBoxBranch.TabIndex = 4
        Me.LabelCustomer.Location = New System.Drawing.Point(15, 175) : Me.LabelCustomer.Name = "LabelCustomer" : Me.LabelCustomer.Size = New System.Drawing.Size(120, 18) : Me.LabelCustomer.Text = "Customer"
        Me.TextBoxCustomer.Location = New System.Drawing.Point(140, 172) : Me.TextBoxCustomer.Name = "TextBoxCustomer" : Me.TextBoxCustomer.Size = New System.Drawing.Size(260, 20) : Me.TextBoxCustomer.TabIndex = 5 : Me.TextBoxCustomer.ReadOnly = True : Me.TextBoxCustomer.TabStop = False
        Me.LabelEmail.Location = New System.Drawing.Point(15, 203) : Me.LabelEmail.Name = "LabelEmail" : Me.LabelEmail.Size = New System.Drawing.Size(120, 18) : Me.LabelEmail.Text = "Email Id"
        Me.TextBoxEmailid.Location = New System.Drawing.Point(140, 200) : Me.TextBoxEmailid.Name = "TextBoxEmailid" : Me.TextBoxEmailid.Size = New System.Drawing.Size(260, 20) : Me.TextBoxEmailid.TabIndex = 6
        Me.CheckboxActiveuser.Location = New System.Drawing.Point(140, 228) : Me.CheckboxActiveuser.Name = "CheckboxActiveuser" : Me.CheckboxActiveuser.Size = New System.Drawing.Size(120, 20) : Me.CheckboxActiveuser.TabIndex = 7 : Me.CheckboxActiveuser.Text = "Active User"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 268)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelCode, Me.TextboxCode, Me.LabelName, Me.TextboxName, Me.LabelPassword, Me.TextboxPassword, Me.LabelBranch, Me.TextBoxBranch, Me.LabelCustomer, Me.TextBoxCustomer, Me.LabelEmail, Me.TextBoxEmailid, Me.CheckboxActiveuser, Me.tbrGeneral})
        Me.KeyPreview = True
        Me.Name = "FormCustomerUserMaster"
        Me.Text = "Customer User Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents TextboxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextboxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassword As System.Windows.Forms.Label
    Friend WithEvents TextboxPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmailid As System.Windows.Forms.TextBox
    Friend WithEvents CheckboxActiveuser As System.Windows.Forms.CheckBox
End Class
End Namespace
