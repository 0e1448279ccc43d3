Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUOMMaster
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
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelCaption = New System.Windows.Forms.Label()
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
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelFormlalname = New System.Windows.Forms.Label()
        Me.TextBoxFormalName = New System.Windows.Forms.TextBox()
        Me.GroupBoxCategory = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxUQC = New System.Windows.Forms.ComboBox()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.LabelDescriptionError = New System.Windows.Forms.Label()
        Me.TextBoxSymbol = New System.Windows.Forms.TextBox()
        Me.TextboxCode = New System.Windows.Forms.TextBox()
        Me.LabelCode = New System.Windows.Forms.Label()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxCategory.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.Button2)
        Me.PanelHeader.Controls.Add(Me.Button3)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(413, 45)
        Me.PanelHeader.TabIndex = 2
        Me.PanelHeader.TabStop = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(356, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 130
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(385, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 129
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(296, 3)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(54, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "UOM"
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
        Me.tbrGeneral.Size = New System.Drawing.Size(411, 40)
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
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelFormlalname)
        Me.PanelBody.Controls.Add(Me.TextBoxFormalName)
        Me.PanelBody.Controls.Add(Me.GroupBoxCategory)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(413, 150)
        Me.PanelBody.TabIndex = 0
        '
        'LabelFormlalname
        '
        Me.LabelFormlalname.AutoSize = True
        Me.LabelFormlalname.BackColor = System.Drawing.Color.Transparent
        Me.LabelFormlalname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFormlalname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelFormlalname.Location = New System.Drawing.Point(16, 79)
        Me.LabelFormlalname.Name = "LabelFormlalname"
        Me.LabelFormlalname.Size = New System.Drawing.Size(83, 15)
        Me.LabelFormlalname.TabIndex = 2
        Me.LabelFormlalname.Text = "Formal Name"
        '
        'TextBoxFormalName
        '
        Me.TextBoxFormalName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFormalName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxFormalName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFormalName.Location = New System.Drawing.Point(118, 74)
        Me.TextBoxFormalName.MaxLength = 50
        Me.TextBoxFormalName.Name = "TextBoxFormalName"
        Me.TextBoxFormalName.Size = New System.Drawing.Size(196, 21)
        Me.TextBoxFormalName.TabIndex = 2
        '
        'GroupBoxCategory
        '
        Me.GroupBoxCategory.Controls.Add(Me.CheckBoxActive)
        Me.GroupBoxCategory.Controls.Add(Me.Label3)
        Me.GroupBoxCategory.Controls.Add(Me.Label2)
        Me.GroupBoxCategory.Controls.Add(Me.Label1)
        Me.GroupBoxCategory.Controls.Add(Me.ComboBoxUQC)
        Me.GroupBoxCategory.Controls.Add(Me.LabelDescription)
        Me.GroupBoxCategory.Controls.Add(Me.LabelDescriptionError)
        Me.GroupBoxCategory.Controls.Add(Me.TextBoxSymbol)
        Me.GroupBoxCategory.Controls.Add(Me.TextboxCode)
        Me.GroupBoxCategory.Controls.Add(Me.LabelCode)
        Me.GroupBoxCategory.Location = New System.Drawing.Point(7, 4)
        Me.GroupBoxCategory.Name = "GroupBoxCategory"
        Me.GroupBoxCategory.Size = New System.Drawing.Size(393, 136)
        Me.GroupBoxCategory.TabIndex = 0
        Me.GroupBoxCategory.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(94, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 10)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "*"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(93, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 10)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "UQC"
        '
        'ComboBoxUQC
        '
        Me.ComboBoxUQC.DisplayMember = "UOM_Description"
        Me.ComboBoxUQC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUQC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxUQC.FormattingEnabled = True
        Me.ComboBoxUQC.Items.AddRange(New Object() {"--Select--", "BAG-BAGS", "BAL-BALE", "BDL-BUNDLES", "BKL-BUCKLES", "BOU-BILLION OF UNITS", "BOX-BOX", "BTL-BOTTLES", "BUN-BUNCHES", "CAN-CANS", "CBM-CUBIC METERS", "CCM-CUBIC CENTIMETERS", "CMS-CENTIMETERS", "CTN-CARTONS", "DOZ-DOZENS", "DRM-DRUMS", "GGK-GREAT GROSS", "GMS-GRAMMES", "GRS-GROSS", "GYD-GROSS YARDS", "KGS-KILOGRAMS", "KLR-KILOLITRE", "KME-KILOMETRE", "LTR-LITRES", "MLT-MILILITRE", "MTR-METERS", "MTS-METRIC TON", "NOS-NUMBERS", "PAC-PACKS", "PCS-PIECES", "PRS-PAIRS", "QTL-QUINTAL", "ROL-ROLLS", "SET-SETS", "SQF-SQUARE FEET", "SQM-SQUARE METERS", "SQY-SQUARE YARDS", "ELMEVEX-TABLETS", "TGM-TEN GROSS", "THD-THOUSANDS", "TON-TONNES", "TUB-TUBES", "UGS-US GALLONS", "UNT-UNITS", "YDS-YARDS", "OTH-OTHERS"})
        Me.ComboBoxUQC.Location = New System.Drawing.Point(111, 100)
        Me.ComboBoxUQC.Name = "ComboBoxUQC"
        Me.ComboBoxUQC.Size = New System.Drawing.Size(195, 23)
        Me.ComboBoxUQC.TabIndex = 3
        Me.ComboBoxUQC.ValueMember = "UOM_Id"
        '
        'LabelDescription
        '
        Me.LabelDescription.AutoSize = True
        Me.LabelDescription.BackColor = System.Drawing.Color.Transparent
        Me.LabelDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescription.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDescription.Location = New System.Drawing.Point(10, 45)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(48, 15)
        Me.LabelDescription.TabIndex = 0
        Me.LabelDescription.Text = "Symbol"
        '
        'LabelDescriptionError
        '
        Me.LabelDescriptionError.BackColor = System.Drawing.Color.Transparent
        Me.LabelDescriptionError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescriptionError.ForeColor = System.Drawing.Color.Red
        Me.LabelDescriptionError.Location = New System.Drawing.Point(93, 41)
        Me.LabelDescriptionError.Name = "LabelDescriptionError"
        Me.LabelDescriptionError.Size = New System.Drawing.Size(12, 10)
        Me.LabelDescriptionError.TabIndex = 0
        Me.LabelDescriptionError.Text = "*"
        '
        'TextBoxSymbol
        '
        Me.TextBoxSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSymbol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBoxSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSymbol.Location = New System.Drawing.Point(111, 41)
        Me.TextBoxSymbol.MaxLength = 50
        Me.TextBoxSymbol.Name = "TextBoxSymbol"
        Me.TextBoxSymbol.Size = New System.Drawing.Size(195, 21)
        Me.TextBoxSymbol.TabIndex = 1
        '
        'TextboxCode
        '
        Me.TextboxCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextboxCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxCode.Location = New System.Drawing.Point(111, 16)
        Me.TextboxCode.MaxLength = 10
        Me.TextboxCode.Name = "TextboxCode"
        Me.TextboxCode.ReadOnly = True
        Me.TextboxCode.Size = New System.Drawing.Size(101, 21)
        Me.TextboxCode.TabIndex = 0
        Me.TextboxCode.TabStop = False
        '
        'LabelCode
        '
        Me.LabelCode.AutoSize = True
        Me.LabelCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCode.Location = New System.Drawing.Point(12, 19)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(36, 15)
        Me.LabelCode.TabIndex = 0
        Me.LabelCode.Text = "Code"
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 201)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(413, 34)
        Me.panelFooter.TabIndex = 0
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Location = New System.Drawing.Point(252, 20)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxActive.TabIndex = 8
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'FormUOMMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(413, 239)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(429, 400)
        Me.Name = "FormUOMMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UOM"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxCategory.ResumeLayout(False)
        Me.GroupBoxCategory.PerformLayout()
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
    Friend WithEvents GroupBoxCategory As System.Windows.Forms.GroupBox
    Private WithEvents TextboxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents TextBoxSymbol As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents LabelDescriptionError As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LabelFormlalname As System.Windows.Forms.Label
    Private WithEvents TextBoxFormalName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxUQC As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
End Class
End Namespace
