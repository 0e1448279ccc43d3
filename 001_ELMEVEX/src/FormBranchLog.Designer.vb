Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBranchLog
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

    'Required by the Windows Form Designer; plain layout of the controls the code uses.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GrpAllow = New System.Windows.Forms.GroupBox()
        Me.lblUserCode = New System.Windows.Forms.Label()
        Me.txtusercode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AxfpSpreadBranch = New AxFPSpreadADO.AxfpSpread()
        Me.ButtonRowAdd = New System.Windows.Forms.Button()
        Me.ButtonRowDelete = New System.Windows.Forms.Button()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        CType(Me.AxfpSpreadBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GrpAllow.SuspendLayout()
        Me.SuspendLayout()
        'tbrGeneral: New, Edit, Delete, (separator), Save, Cancel, (separator), Exit, Search, Print, in the slots the toolbar helpers address
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(426, 45)
        Me.tbrGeneral.TabIndex = 12
        Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "&Print"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(250, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Branch Log"
        'Panel1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GrpAllow)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.AxfpSpreadBranch)
        Me.Panel1.Controls.Add(Me.ButtonRowAdd)
        Me.Panel1.Controls.Add(Me.ButtonRowDelete)
        Me.Panel1.Location = New System.Drawing.Point(0, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 237)
        'GrpAllow
        Me.GrpAllow.Controls.Add(Me.lblUserCode)
        Me.GrpAllow.Controls.Add(Me.txtusercode)
        Me.GrpAllow.Controls.Add(Me.Label4)
        Me.GrpAllow.Controls.Add(Me.txtUserName)
        Me.GrpAllow.Location = New System.Drawing.Point(5, 7)
        Me.GrpAllow.Name = "GrpAllow"
        Me.GrpAllow.Size = New System.Drawing.Size(416, 45)
        Me.GrpAllow.TabIndex = 1
        Me.GrpAllow.TabStop = False
        'lblUserCode
        Me.lblUserCode.AutoSize = True
        Me.lblUserCode.Location = New System.Drawing.Point(5, 15)
        Me.lblUserCode.Name = "lblUserCode"
        Me.lblUserCode.Text = "User Code"
        'txtusercode
        Me.txtusercode.Location = New System.Drawing.Point(74, 12)
        Me.txtusercode.Name = "txtusercode"
        Me.txtusercode.Size = New System.Drawing.Size(71, 21)
        Me.txtusercode.TabIndex = 1
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(149, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "User Name"
        'txtUserName
        Me.txtUserName.Location = New System.Drawing.Point(223, 13)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(186, 20)
        Me.txtUserName.TabIndex = 2
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(156, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Branch List"
        'AxfpSpreadBranch
        Me.AxfpSpreadBranch.Location = New System.Drawing.Point(3, 71)
        Me.AxfpSpreadBranch.Name = "AxfpSpreadBranch"
        Me.AxfpSpreadBranch.Size = New System.Drawing.Size(418, 125)
        Me.AxfpSpreadBranch.TabIndex = 3
        'ButtonRowAdd
        Me.ButtonRowAdd.Location = New System.Drawing.Point(3, 201)
        Me.ButtonRowAdd.Name = "ButtonRowAdd"
        Me.ButtonRowAdd.Size = New System.Drawing.Size(24, 25)
        Me.ButtonRowAdd.TabStop = False
        Me.ButtonRowAdd.Text = "+"
        'ButtonRowDelete
        Me.ButtonRowDelete.Location = New System.Drawing.Point(28, 201)
        Me.ButtonRowDelete.Name = "ButtonRowDelete"
        Me.ButtonRowDelete.Size = New System.Drawing.Size(24, 25)
        Me.ButtonRowDelete.TabStop = False
        Me.ButtonRowDelete.Text = "-"
        'PanelFooter
        Me.PanelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelFooter.Location = New System.Drawing.Point(0, 280)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(426, 37)
        'FormBranchLog
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(426, 317)
        Me.Controls.Add(Me.PanelFooter)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormBranchLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Branch Log"
        CType(Me.AxfpSpreadBranch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpAllow.ResumeLayout(False)
        Me.GrpAllow.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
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
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GrpAllow As System.Windows.Forms.GroupBox
    Friend WithEvents lblUserCode As System.Windows.Forms.Label
    Friend WithEvents txtusercode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AxfpSpreadBranch As AxFPSpreadADO.AxfpSpread
    Friend WithEvents ButtonRowAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonRowDelete As System.Windows.Forms.Button
    Friend WithEvents PanelFooter As System.Windows.Forms.Panel
End Class
End Namespace
