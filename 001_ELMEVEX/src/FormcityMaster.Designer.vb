Imports ELMEVEX

Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormcityMaster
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
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.GroupBoxCategory = New System.Windows.Forms.GroupBox
        Me.ChkSecondaryItem = New System.Windows.Forms.CheckBox
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox
        Me.LabelDescription = New System.Windows.Forms.Label
        Me.LabelDescriptionError = New System.Windows.Forms.Label
        Me.LabelCode = New System.Windows.Forms.Label
        Me.TextBoxCode = New System.Windows.Forms.TextBox
        Me.TextboxDescription = New System.Windows.Forms.TextBox
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.lblMinimize = New System.Windows.Forms.Label
        Me.CloseButton = New CloseButton.CloseButton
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
        Me.panelFooter.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxCategory.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.ChkSecondaryItem)
        Me.panelFooter.Location = New System.Drawing.Point(0, 133)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(432, 45)
        Me.panelFooter.TabIndex = 0
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxCategory)
        Me.PanelBody.Location = New System.Drawing.Point(0, 46)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(432, 89)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxCategory
        '
        Me.GroupBoxCategory.Controls.Add(Me.CheckBoxActive)
        Me.GroupBoxCategory.Controls.Add(Me.LabelDescription)
        Me.GroupBoxCategory.Controls.Add(Me.LabelDescriptionError)
        Me.GroupBoxCategory.Controls.Add(Me.LabelCode)
        Me.GroupBoxCategory.Controls.Add(Me.TextBoxCode)
        Me.GroupBoxCategory.Controls.Add(Me.TextboxDescription)
        Me.GroupBoxCategory.Location = New System.Drawing.Point(6, 2)
        Me.GroupBoxCategory.Name = "GroupBoxCategory"
        Me.GroupBoxCategory.Size = New System.Drawing.Size(399, 72)
        Me.GroupBoxCategory.TabIndex = 0
        Me.GroupBoxCategory.TabStop = False
        '
        'ChkSecondaryItem
        '
        Me.ChkSecondaryItem.AutoSize = True
        Me.ChkSecondaryItem.Enabled = False
        Me.ChkSecondaryItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkSecondaryItem.Location = New System.Drawing.Point(260, 13)
        Me.ChkSecondaryItem.Name = "ChkSecondaryItem"
        Me.ChkSecondaryItem.Size = New System.Drawing.Size(111, 19)
        Me.ChkSecondaryItem.TabIndex = 2
        Me.ChkSecondaryItem.Text = "Secondary Item"
        Me.ChkSecondaryItem.UseVisualStyleBackColor = True
        Me.ChkSecondaryItem.Visible = False
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBoxActive.Location = New System.Drawing.Point(308, 15)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(57, 19)
        Me.CheckBoxActive.TabIndex = 3
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'LabelDescription
        '
        Me.LabelDescription.AutoSize = True
        Me.LabelDescription.BackColor = System.Drawing.Color.Transparent
        Me.LabelDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDescription.Location = New System.Drawing.Point(14, 46)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(26, 15)
        Me.LabelDescription.TabIndex = 0
        Me.LabelDescription.Text = "City"
        '
        'LabelDescriptionError
        '
        Me.LabelDescriptionError.BackColor = System.Drawing.Color.Transparent
        Me.LabelDescriptionError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescriptionError.ForeColor = System.Drawing.Color.Red
        Me.LabelDescriptionError.Location = New System.Drawing.Point(46, 42)
        Me.LabelDescriptionError.Name = "LabelDescriptionError"
        Me.LabelDescriptionError.Size = New System.Drawing.Size(13, 9)
        Me.LabelDescriptionError.TabIndex = 0
        Me.LabelDescriptionError.Text = "*"
        '
        'LabelCode
        '
        Me.LabelCode.AutoSize = True
        Me.LabelCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCode.Location = New System.Drawing.Point(14, 19)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(36, 15)
        Me.LabelCode.TabIndex = 0
        Me.LabelCode.Text = "Code"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxCode.Location = New System.Drawing.Point(65, 15)
        Me.TextBoxCode.MaxLength = 10
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.ReadOnly = True
        Me.TextBoxCode.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxCode.TabIndex = 0
        Me.TextBoxCode.TabStop = False
        '
        'TextboxDescription
        '
        Me.TextboxDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextboxDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextboxDescription.Location = New System.Drawing.Point(65, 42)
        Me.TextboxDescription.MaxLength = 50
        Me.TextboxDescription.Name = "TextboxDescription"
        Me.TextboxDescription.Size = New System.Drawing.Size(300, 21)
        Me.TextboxDescription.TabIndex = 1
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.lblMinimize)
        Me.PanelHeader.Controls.Add(Me.CloseButton)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(432, 47)
        Me.PanelHeader.TabIndex = 2
        Me.PanelHeader.TabStop = True
        '
        'lblMinimize
        '
        Me.lblMinimize.AutoSize = True
        Me.lblMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMinimize.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimize.ForeColor = System.Drawing.Color.Aqua
        Me.lblMinimize.Location = New System.Drawing.Point(563, -11)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(29, 39)
        Me.lblMinimize.TabIndex = 4
        Me.lblMinimize.Text = "-"
        Me.lblMinimize.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton.Location = New System.Drawing.Point(593, 0)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.TabStop = False
        Me.CloseButton.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(289, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(101, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "City Master"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(430, 42)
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
        Me.ToolBarButton10.Text = "&Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        '
        'FormcityMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(434, 178)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(632, 216)
        Me.Name = "FormcityMaster"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "City Master"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxCategory.ResumeLayout(False)
        Me.GroupBoxCategory.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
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
    Friend WithEvents GroupBoxCategory As System.Windows.Forms.GroupBox
    Private WithEvents TextboxDescription As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents CloseButton As CloseButton.CloseButton
    Private WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents LabelDescriptionError As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents ChkSecondaryItem As System.Windows.Forms.CheckBox
End Class
End Namespace
