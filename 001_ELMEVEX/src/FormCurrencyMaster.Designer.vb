Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCurrencyMaster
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
        Me.txtExchange = New System.Windows.Forms.TextBox
        Me.LabelPercentage = New System.Windows.Forms.Label
        Me.textDecimal = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckBoxBaseCurrency = New System.Windows.Forms.CheckBox
        Me.lblSymbol = New System.Windows.Forms.Label
        Me.txtSymbol = New System.Windows.Forms.TextBox
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelDescriptionError = New System.Windows.Forms.Label
        Me.LabelCode = New System.Windows.Forms.Label
        Me.TextBoxCode = New System.Windows.Forms.TextBox
        Me.txtcurrency = New System.Windows.Forms.TextBox
        Me.PanelHeader = New System.Windows.Forms.Panel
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
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxCategory.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 202)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(410, 36)
        Me.panelFooter.TabIndex = 0
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxCategory)
        Me.PanelBody.Location = New System.Drawing.Point(0, 46)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(410, 157)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxCategory
        '
        Me.GroupBoxCategory.Controls.Add(Me.txtExchange)
        Me.GroupBoxCategory.Controls.Add(Me.LabelPercentage)
        Me.GroupBoxCategory.Controls.Add(Me.textDecimal)
        Me.GroupBoxCategory.Controls.Add(Me.Label2)
        Me.GroupBoxCategory.Controls.Add(Me.CheckBoxBaseCurrency)
        Me.GroupBoxCategory.Controls.Add(Me.lblSymbol)
        Me.GroupBoxCategory.Controls.Add(Me.txtSymbol)
        Me.GroupBoxCategory.Controls.Add(Me.CheckBoxActive)
        Me.GroupBoxCategory.Controls.Add(Me.lblCurrency)
        Me.GroupBoxCategory.Controls.Add(Me.Label1)
        Me.GroupBoxCategory.Controls.Add(Me.LabelDescriptionError)
        Me.GroupBoxCategory.Controls.Add(Me.LabelCode)
        Me.GroupBoxCategory.Controls.Add(Me.TextBoxCode)
        Me.GroupBoxCategory.Controls.Add(Me.txtcurrency)
        Me.GroupBoxCategory.Location = New System.Drawing.Point(6, 2)
        Me.GroupBoxCategory.Name = "GroupBoxCategory"
        Me.GroupBoxCategory.Size = New System.Drawing.Size(397, 148)
        Me.GroupBoxCategory.TabIndex = 0
        Me.GroupBoxCategory.TabStop = False
        '
        'txtExchange
        '
        Me.txtExchange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExchange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExchange.Location = New System.Drawing.Point(115, 120)
        Me.txtExchange.MaxLength = 10
        Me.txtExchange.Name = "txtExchange"
        Me.txtExchange.Size = New System.Drawing.Size(108, 21)
        Me.txtExchange.TabIndex = 5
        '
        'LabelPercentage
        '
        Me.LabelPercentage.AutoSize = True
        Me.LabelPercentage.BackColor = System.Drawing.Color.Transparent
        Me.LabelPercentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPercentage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPercentage.Location = New System.Drawing.Point(7, 123)
        Me.LabelPercentage.Name = "LabelPercentage"
        Me.LabelPercentage.Size = New System.Drawing.Size(91, 15)
        Me.LabelPercentage.TabIndex = 0
        Me.LabelPercentage.Text = "Exchange Rate"
        '
        'textDecimal
        '
        Me.textDecimal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textDecimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textDecimal.Location = New System.Drawing.Point(115, 93)
        Me.textDecimal.MaxLength = 6
        Me.textDecimal.Name = "textDecimal"
        Me.textDecimal.Size = New System.Drawing.Size(231, 21)
        Me.textDecimal.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(7, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Decimal Unit"
        '
        'CheckBoxBaseCurrency
        '
        Me.CheckBoxBaseCurrency.AutoSize = True
        Me.CheckBoxBaseCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxBaseCurrency.Location = New System.Drawing.Point(241, 40)
        Me.CheckBoxBaseCurrency.Name = "CheckBoxBaseCurrency"
        Me.CheckBoxBaseCurrency.Size = New System.Drawing.Size(105, 19)
        Me.CheckBoxBaseCurrency.TabIndex = 2
        Me.CheckBoxBaseCurrency.Text = "Base Currency"
        Me.CheckBoxBaseCurrency.UseVisualStyleBackColor = True
        '
        'lblSymbol
        '
        Me.lblSymbol.AutoSize = True
        Me.lblSymbol.BackColor = System.Drawing.Color.Transparent
        Me.lblSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSymbol.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSymbol.Location = New System.Drawing.Point(7, 70)
        Me.lblSymbol.Name = "lblSymbol"
        Me.lblSymbol.Size = New System.Drawing.Size(48, 15)
        Me.lblSymbol.TabIndex = 0
        Me.lblSymbol.Text = "Symbol"
        '
        'txtSymbol
        '
        Me.txtSymbol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSymbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSymbol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSymbol.Location = New System.Drawing.Point(115, 66)
        Me.txtSymbol.MaxLength = 50
        Me.txtSymbol.Name = "txtSymbol"
        Me.txtSymbol.Size = New System.Drawing.Size(231, 21)
        Me.txtSymbol.TabIndex = 3
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxActive.Location = New System.Drawing.Point(289, 122)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(57, 19)
        Me.CheckBoxActive.TabIndex = 6
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCurrency.Location = New System.Drawing.Point(7, 43)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(55, 15)
        Me.lblCurrency.TabIndex = 0
        Me.lblCurrency.Text = "Currency"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(98, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 9)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*"
        '
        'LabelDescriptionError
        '
        Me.LabelDescriptionError.BackColor = System.Drawing.Color.Transparent
        Me.LabelDescriptionError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescriptionError.ForeColor = System.Drawing.Color.Red
        Me.LabelDescriptionError.Location = New System.Drawing.Point(98, 41)
        Me.LabelDescriptionError.Name = "LabelDescriptionError"
        Me.LabelDescriptionError.Size = New System.Drawing.Size(13, 9)
        Me.LabelDescriptionError.TabIndex = 0
        Me.LabelDescriptionError.Text = "*"
        '
        'LabelCode
        '
        Me.LabelCode.AutoSize = True
        Me.LabelCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCode.Location = New System.Drawing.Point(7, 17)
        Me.LabelCode.Name = "LabelCode"
        Me.LabelCode.Size = New System.Drawing.Size(36, 15)
        Me.LabelCode.TabIndex = 0
        Me.LabelCode.Text = "Code"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxCode.Location = New System.Drawing.Point(115, 13)
        Me.TextBoxCode.MaxLength = 10
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(108, 21)
        Me.TextBoxCode.TabIndex = 0
        Me.TextBoxCode.TabStop = False
        '
        'txtcurrency
        '
        Me.txtcurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcurrency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcurrency.Location = New System.Drawing.Point(115, 40)
        Me.txtcurrency.MaxLength = 50
        Me.txtcurrency.Name = "txtcurrency"
        Me.txtcurrency.Size = New System.Drawing.Size(108, 21)
        Me.txtcurrency.TabIndex = 1
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(410, 47)
        Me.PanelHeader.TabIndex = 2
        Me.PanelHeader.TabStop = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(310, 12)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(87, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Currency"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(408, 42)
        Me.tbrGeneral.TabIndex = 0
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
        'FormCurrencyMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(410, 240)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(455, 301)
        Me.Name = "FormCurrencyMaster"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Currency"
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
    Private WithEvents txtcurrency As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Private WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCode As System.Windows.Forms.Label
    Friend WithEvents LabelDescriptionError As System.Windows.Forms.Label
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblSymbol As System.Windows.Forms.Label
    Private WithEvents txtSymbol As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxBaseCurrency As System.Windows.Forms.CheckBox
    Private WithEvents txtExchange As System.Windows.Forms.TextBox
    Friend WithEvents LabelPercentage As System.Windows.Forms.Label
    Private WithEvents textDecimal As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
End Namespace
