Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBranchMaster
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.GroupBoxBranch = New System.Windows.Forms.GroupBox
        Me.LabelCustomer = New System.Windows.Forms.Label
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelBranchName = New System.Windows.Forms.Label
        Me.TextBoxBranchName = New System.Windows.Forms.TextBox
        Me.LabelBranchCode = New System.Windows.Forms.Label
        Me.TextBoxBranchCode = New System.Windows.Forms.TextBox
        Me.LabelContactPerson = New System.Windows.Forms.Label
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox
        Me.LabelAddress1 = New System.Windows.Forms.Label
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox
        Me.LabelAddress2 = New System.Windows.Forms.Label
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox
        Me.LabelCity = New System.Windows.Forms.Label
        Me.TextBoxCity = New System.Windows.Forms.TextBox
        Me.LabelPhone = New System.Windows.Forms.Label
        Me.TextBoxPhone = New System.Windows.Forms.TextBox
        Me.LabelStateCode = New System.Windows.Forms.Label
        Me.TextBoxStateCode = New System.Windows.Forms.TextBox
        Me.LabelDistance = New System.Windows.Forms.Label
        Me.TextBoxDistance = New System.Windows.Forms.TextBox
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxBranch.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.Button2)
        Me.PanelHeader.Controls.Add(Me.Button3)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(510, 45)
        Me.PanelHeader.TabIndex = 2
        Me.PanelHeader.TabStop = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(450, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 122
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(479, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 121
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(290, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(155, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Customer Branch"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(508, 41)
        Me.tbrGeneral.TabIndex = 3
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record(Alt+N)"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record(Alt+E)"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record(Alt+D)"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton5.ToolTipText = "Save Record(Alt+S)"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action(Alt+C)"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form(Alt+X)"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton9.ToolTipText = "Search A Record(Alt+H)"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        Me.ToolBarButton10.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxBranch)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(510, 301)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxBranch
        '
        Me.GroupBoxBranch.Controls.Add(Me.LabelCustomer)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxCustomer)
        Me.GroupBoxBranch.Controls.Add(Me.LabelBranchName)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxBranchName)
        Me.GroupBoxBranch.Controls.Add(Me.LabelBranchCode)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxBranchCode)
        Me.GroupBoxBranch.Controls.Add(Me.LabelContactPerson)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxContactPerson)
        Me.GroupBoxBranch.Controls.Add(Me.LabelAddress1)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxAddress1)
        Me.GroupBoxBranch.Controls.Add(Me.LabelAddress2)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxAddress2)
        Me.GroupBoxBranch.Controls.Add(Me.LabelCity)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxCity)
        Me.GroupBoxBranch.Controls.Add(Me.LabelPhone)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxPhone)
        Me.GroupBoxBranch.Controls.Add(Me.LabelStateCode)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxStateCode)
        Me.GroupBoxBranch.Controls.Add(Me.LabelDistance)
        Me.GroupBoxBranch.Controls.Add(Me.TextBoxDistance)
        Me.GroupBoxBranch.Location = New System.Drawing.Point(7, 4)
        Me.GroupBoxBranch.Name = "GroupBoxBranch"
        Me.GroupBoxBranch.Size = New System.Drawing.Size(477, 290)
        Me.GroupBoxBranch.TabIndex = 0
        Me.GroupBoxBranch.TabStop = False
        '
        'LabelCustomer
        '
        Me.LabelCustomer.AutoSize = True
        Me.LabelCustomer.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomer.Location = New System.Drawing.Point(8, 18)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(85, 15)
        Me.LabelCustomer.TabIndex = 0
        Me.LabelCustomer.Text = "Ledger"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(110, 14)
        Me.TextBoxCustomer.MaxLength = 50
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxCustomer.TabIndex = 1
        '
        'LabelBranchName
        '
        Me.LabelBranchName.AutoSize = True
        Me.LabelBranchName.BackColor = System.Drawing.Color.Transparent
        Me.LabelBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBranchName.Location = New System.Drawing.Point(8, 45)
        Me.LabelBranchName.Name = "LabelBranchName"
        Me.LabelBranchName.Size = New System.Drawing.Size(85, 15)
        Me.LabelBranchName.TabIndex = 0
        Me.LabelBranchName.Text = "Branch Name"
        '
        'TextBoxBranchName
        '
        Me.TextBoxBranchName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranchName.Location = New System.Drawing.Point(110, 41)
        Me.TextBoxBranchName.MaxLength = 50
        Me.TextBoxBranchName.Name = "TextBoxBranchName"
        Me.TextBoxBranchName.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxBranchName.TabIndex = 2
        '
        'LabelBranchCode
        '
        Me.LabelBranchCode.AutoSize = True
        Me.LabelBranchCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelBranchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBranchCode.Location = New System.Drawing.Point(8, 72)
        Me.LabelBranchCode.Name = "LabelBranchCode"
        Me.LabelBranchCode.Size = New System.Drawing.Size(85, 15)
        Me.LabelBranchCode.TabIndex = 0
        Me.LabelBranchCode.Text = "Branch Code"
        '
        'TextBoxBranchCode
        '
        Me.TextBoxBranchCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranchCode.Location = New System.Drawing.Point(110, 68)
        Me.TextBoxBranchCode.MaxLength = 10
        Me.TextBoxBranchCode.Name = "TextBoxBranchCode"
        Me.TextBoxBranchCode.Size = New System.Drawing.Size(120, 21)
        Me.TextBoxBranchCode.TabIndex = 3
        '
        'LabelContactPerson
        '
        Me.LabelContactPerson.AutoSize = True
        Me.LabelContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.LabelContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelContactPerson.Location = New System.Drawing.Point(8, 99)
        Me.LabelContactPerson.Name = "LabelContactPerson"
        Me.LabelContactPerson.Size = New System.Drawing.Size(85, 15)
        Me.LabelContactPerson.TabIndex = 0
        Me.LabelContactPerson.Text = "Contact Person"
        '
        'TextBoxContactPerson
        '
        Me.TextBoxContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxContactPerson.Location = New System.Drawing.Point(110, 95)
        Me.TextBoxContactPerson.MaxLength = 50
        Me.TextBoxContactPerson.Name = "TextBoxContactPerson"
        Me.TextBoxContactPerson.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxContactPerson.TabIndex = 4
        '
        'LabelAddress1
        '
        Me.LabelAddress1.AutoSize = True
        Me.LabelAddress1.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress1.Location = New System.Drawing.Point(8, 126)
        Me.LabelAddress1.Name = "LabelAddress1"
        Me.LabelAddress1.Size = New System.Drawing.Size(85, 15)
        Me.LabelAddress1.TabIndex = 0
        Me.LabelAddress1.Text = "Address 1"
        '
        'TextBoxAddress1
        '
        Me.TextBoxAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress1.Location = New System.Drawing.Point(110, 122)
        Me.TextBoxAddress1.MaxLength = 100
        Me.TextBoxAddress1.Name = "TextBoxAddress1"
        Me.TextBoxAddress1.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxAddress1.TabIndex = 5
        '
        'LabelAddress2
        '
        Me.LabelAddress2.AutoSize = True
        Me.LabelAddress2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress2.Location = New System.Drawing.Point(8, 153)
        Me.LabelAddress2.Name = "LabelAddress2"
        Me.LabelAddress2.Size = New System.Drawing.Size(85, 15)
        Me.LabelAddress2.TabIndex = 0
        Me.LabelAddress2.Text = "Address 2"
        '
        'TextBoxAddress2
        '
        Me.TextBoxAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress2.Location = New System.Drawing.Point(110, 149)
        Me.TextBoxAddress2.MaxLength = 100
        Me.TextBoxAddress2.Name = "TextBoxAddress2"
        Me.TextBoxAddress2.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxAddress2.TabIndex = 6
        '
        'LabelCity
        '
        Me.LabelCity.AutoSize = True
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCity.Location = New System.Drawing.Point(8, 180)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(85, 15)
        Me.LabelCity.TabIndex = 0
        Me.LabelCity.Text = "City"
        '
        'TextBoxCity
        '
        Me.TextBoxCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCity.Location = New System.Drawing.Point(110, 176)
        Me.TextBoxCity.MaxLength = 50
        Me.TextBoxCity.Name = "TextBoxCity"
        Me.TextBoxCity.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxCity.TabIndex = 7
        '
        'LabelPhone
        '
        Me.LabelPhone.AutoSize = True
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPhone.Location = New System.Drawing.Point(8, 207)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(85, 15)
        Me.LabelPhone.TabIndex = 0
        Me.LabelPhone.Text = "Phone"
        '
        'TextBoxPhone
        '
        Me.TextBoxPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPhone.Location = New System.Drawing.Point(110, 203)
        Me.TextBoxPhone.MaxLength = 30
        Me.TextBoxPhone.Name = "TextBoxPhone"
        Me.TextBoxPhone.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxPhone.TabIndex = 8
        '
        'LabelStateCode
        '
        Me.LabelStateCode.AutoSize = True
        Me.LabelStateCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStateCode.Location = New System.Drawing.Point(8, 234)
        Me.LabelStateCode.Name = "LabelStateCode"
        Me.LabelStateCode.Size = New System.Drawing.Size(85, 15)
        Me.LabelStateCode.TabIndex = 0
        Me.LabelStateCode.Text = "State Code"
        '
        'TextBoxStateCode
        '
        Me.TextBoxStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxStateCode.Location = New System.Drawing.Point(110, 230)
        Me.TextBoxStateCode.MaxLength = 5
        Me.TextBoxStateCode.Name = "TextBoxStateCode"
        Me.TextBoxStateCode.Size = New System.Drawing.Size(120, 21)
        Me.TextBoxStateCode.TabIndex = 9
        '
        'LabelDistance
        '
        Me.LabelDistance.AutoSize = True
        Me.LabelDistance.BackColor = System.Drawing.Color.Transparent
        Me.LabelDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDistance.Location = New System.Drawing.Point(8, 261)
        Me.LabelDistance.Name = "LabelDistance"
        Me.LabelDistance.Size = New System.Drawing.Size(85, 15)
        Me.LabelDistance.TabIndex = 0
        Me.LabelDistance.Text = "Distance (Km)"
        '
        'TextBoxDistance
        '
        Me.TextBoxDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDistance.Location = New System.Drawing.Point(110, 257)
        Me.TextBoxDistance.MaxLength = 10
        Me.TextBoxDistance.Name = "TextBoxDistance"
        Me.TextBoxDistance.Size = New System.Drawing.Size(120, 21)
        Me.TextBoxDistance.TabIndex = 10
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 344)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(510, 45)
        Me.panelFooter.TabIndex = 0
        '
        'FormBranchMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(511, 388)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(527, 427)
        Me.Name = "FormBranchMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Branch"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxBranch.ResumeLayout(False)
        Me.GroupBoxBranch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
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
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxBranch As System.Windows.Forms.GroupBox
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranchName As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranchCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents TextBoxCity As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelStateCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxStateCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelDistance As System.Windows.Forms.Label
    Friend WithEvents TextBoxDistance As System.Windows.Forms.TextBox
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
End Namespace
