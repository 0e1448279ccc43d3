Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBankMaster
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
        Me.CloseButton = New CloseButton.CloseButton()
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
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelNameError = New System.Windows.Forms.Label()
        Me.TextBoxOpenningBalance = New System.Windows.Forms.TextBox()
        Me.LabelOpeningBalance = New System.Windows.Forms.Label()
        Me.TextBoxFax = New System.Windows.Forms.TextBox()
        Me.LabelFax = New System.Windows.Forms.Label()
        Me.TextBoxEmailId = New System.Windows.Forms.TextBox()
        Me.LabelEmailId = New System.Windows.Forms.Label()
        Me.TextBoxphone = New System.Windows.Forms.TextBox()
        Me.LabelPhone = New System.Windows.Forms.Label()
        Me.TextBoxCountry = New System.Windows.Forms.TextBox()
        Me.LabelCountry = New System.Windows.Forms.Label()
        Me.TextBoxZipcode = New System.Windows.Forms.TextBox()
        Me.LabelZipcode = New System.Windows.Forms.Label()
        Me.TextBoxState = New System.Windows.Forms.TextBox()
        Me.LabelState = New System.Windows.Forms.Label()
        Me.TextBoxCity = New System.Windows.Forms.TextBox()
        Me.LabelCity = New System.Windows.Forms.Label()
        Me.TextboxAddress2 = New System.Windows.Forms.TextBox()
        Me.LabelAddress2 = New System.Windows.Forms.Label()
        Me.TextboxAddress1 = New System.Windows.Forms.TextBox()
        Me.LabelAddress1 = New System.Windows.Forms.Label()
        Me.TextboxBankCode = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextboxBankName = New System.Windows.Forms.TextBox()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.CloseButton)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(595, 45)
        Me.PanelHeader.TabIndex = 12
        Me.PanelHeader.TabStop = True
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.Location = New System.Drawing.Point(569, 4)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.TabStop = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(423, 14)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(52, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Bank"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(593, 41)
        Me.tbrGeneral.TabIndex = 13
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
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelNameError)
        Me.PanelBody.Controls.Add(Me.TextBoxOpenningBalance)
        Me.PanelBody.Controls.Add(Me.LabelOpeningBalance)
        Me.PanelBody.Controls.Add(Me.TextBoxFax)
        Me.PanelBody.Controls.Add(Me.LabelFax)
        Me.PanelBody.Controls.Add(Me.TextBoxEmailId)
        Me.PanelBody.Controls.Add(Me.LabelEmailId)
        Me.PanelBody.Controls.Add(Me.TextBoxphone)
        Me.PanelBody.Controls.Add(Me.LabelPhone)
        Me.PanelBody.Controls.Add(Me.TextBoxCountry)
        Me.PanelBody.Controls.Add(Me.LabelCountry)
        Me.PanelBody.Controls.Add(Me.TextBoxZipcode)
        Me.PanelBody.Controls.Add(Me.LabelZipcode)
        Me.PanelBody.Controls.Add(Me.TextBoxState)
        Me.PanelBody.Controls.Add(Me.LabelState)
        Me.PanelBody.Controls.Add(Me.TextBoxCity)
        Me.PanelBody.Controls.Add(Me.LabelCity)
        Me.PanelBody.Controls.Add(Me.TextboxAddress2)
        Me.PanelBody.Controls.Add(Me.LabelAddress2)
        Me.PanelBody.Controls.Add(Me.TextboxAddress1)
        Me.PanelBody.Controls.Add(Me.LabelAddress1)
        Me.PanelBody.Controls.Add(Me.TextboxBankCode)
        Me.PanelBody.Controls.Add(Me.LabelName)
        Me.PanelBody.Controls.Add(Me.TextboxBankName)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(595, 216)
        Me.PanelBody.TabIndex = 0
        '
        'LabelNameError
        '
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(99, 8)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(15, 13)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'TextBoxOpenningBalance
        '
        Me.TextBoxOpenningBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxOpenningBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxOpenningBalance.Location = New System.Drawing.Point(453, 58)
        Me.TextBoxOpenningBalance.MaxLength = 10
        Me.TextBoxOpenningBalance.Name = "TextBoxOpenningBalance"
        Me.TextBoxOpenningBalance.Size = New System.Drawing.Size(125, 20)
        Me.TextBoxOpenningBalance.TabIndex = 4
        '
        'LabelOpeningBalance
        '
        Me.LabelOpeningBalance.AutoSize = True
        Me.LabelOpeningBalance.BackColor = System.Drawing.Color.Transparent
        Me.LabelOpeningBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOpeningBalance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelOpeningBalance.Location = New System.Drawing.Point(338, 62)
        Me.LabelOpeningBalance.Name = "LabelOpeningBalance"
        Me.LabelOpeningBalance.Size = New System.Drawing.Size(89, 13)
        Me.LabelOpeningBalance.TabIndex = 0
        Me.LabelOpeningBalance.Text = "Opening Balance"
        '
        'TextBoxFax
        '
        Me.TextBoxFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFax.Location = New System.Drawing.Point(403, 158)
        Me.TextBoxFax.MaxLength = 20
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(175, 20)
        Me.TextBoxFax.TabIndex = 10
        '
        'LabelFax
        '
        Me.LabelFax.AutoSize = True
        Me.LabelFax.BackColor = System.Drawing.Color.Transparent
        Me.LabelFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelFax.Location = New System.Drawing.Point(338, 162)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(24, 13)
        Me.LabelFax.TabIndex = 0
        Me.LabelFax.Text = "Fax"
        '
        'TextBoxEmailId
        '
        Me.TextBoxEmailId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEmailId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEmailId.Location = New System.Drawing.Point(117, 183)
        Me.TextBoxEmailId.MaxLength = 50
        Me.TextBoxEmailId.Name = "TextBoxEmailId"
        Me.TextBoxEmailId.Size = New System.Drawing.Size(460, 20)
        Me.TextBoxEmailId.TabIndex = 11
        '
        'LabelEmailId
        '
        Me.LabelEmailId.AutoSize = True
        Me.LabelEmailId.BackColor = System.Drawing.Color.Transparent
        Me.LabelEmailId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEmailId.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEmailId.Location = New System.Drawing.Point(6, 187)
        Me.LabelEmailId.Name = "LabelEmailId"
        Me.LabelEmailId.Size = New System.Drawing.Size(41, 13)
        Me.LabelEmailId.TabIndex = 0
        Me.LabelEmailId.Text = "EmailId"
        '
        'TextBoxphone
        '
        Me.TextBoxphone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxphone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxphone.Location = New System.Drawing.Point(117, 158)
        Me.TextBoxphone.MaxLength = 20
        Me.TextBoxphone.Name = "TextBoxphone"
        Me.TextBoxphone.Size = New System.Drawing.Size(218, 20)
        Me.TextBoxphone.TabIndex = 9
        '
        'LabelPhone
        '
        Me.LabelPhone.AutoSize = True
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPhone.Location = New System.Drawing.Point(6, 162)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(38, 13)
        Me.LabelPhone.TabIndex = 0
        Me.LabelPhone.Text = "Phone"
        '
        'TextBoxCountry
        '
        Me.TextBoxCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCountry.Location = New System.Drawing.Point(117, 133)
        Me.TextBoxCountry.MaxLength = 50
        Me.TextBoxCountry.Name = "TextBoxCountry"
        Me.TextBoxCountry.Size = New System.Drawing.Size(218, 20)
        Me.TextBoxCountry.TabIndex = 7
        '
        'LabelCountry
        '
        Me.LabelCountry.AutoSize = True
        Me.LabelCountry.BackColor = System.Drawing.Color.Transparent
        Me.LabelCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCountry.Location = New System.Drawing.Point(6, 137)
        Me.LabelCountry.Name = "LabelCountry"
        Me.LabelCountry.Size = New System.Drawing.Size(43, 13)
        Me.LabelCountry.TabIndex = 0
        Me.LabelCountry.Text = "Country"
        '
        'TextBoxZipcode
        '
        Me.TextBoxZipcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxZipcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxZipcode.Location = New System.Drawing.Point(403, 133)
        Me.TextBoxZipcode.MaxLength = 20
        Me.TextBoxZipcode.Name = "TextBoxZipcode"
        Me.TextBoxZipcode.Size = New System.Drawing.Size(175, 20)
        Me.TextBoxZipcode.TabIndex = 8
        '
        'LabelZipcode
        '
        Me.LabelZipcode.AutoSize = True
        Me.LabelZipcode.BackColor = System.Drawing.Color.Transparent
        Me.LabelZipcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZipcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelZipcode.Location = New System.Drawing.Point(338, 137)
        Me.LabelZipcode.Name = "LabelZipcode"
        Me.LabelZipcode.Size = New System.Drawing.Size(47, 13)
        Me.LabelZipcode.TabIndex = 0
        Me.LabelZipcode.Text = "ZipCode"
        '
        'TextBoxState
        '
        Me.TextBoxState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxState.Location = New System.Drawing.Point(117, 108)
        Me.TextBoxState.MaxLength = 50
        Me.TextBoxState.Name = "TextBoxState"
        Me.TextBoxState.Size = New System.Drawing.Size(461, 20)
        Me.TextBoxState.TabIndex = 6
        '
        'LabelState
        '
        Me.LabelState.AutoSize = True
        Me.LabelState.BackColor = System.Drawing.Color.Transparent
        Me.LabelState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelState.Location = New System.Drawing.Point(6, 112)
        Me.LabelState.Name = "LabelState"
        Me.LabelState.Size = New System.Drawing.Size(32, 13)
        Me.LabelState.TabIndex = 0
        Me.LabelState.Text = "State"
        '
        'TextBoxCity
        '
        Me.TextBoxCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCity.Location = New System.Drawing.Point(117, 83)
        Me.TextBoxCity.MaxLength = 50
        Me.TextBoxCity.Name = "TextBoxCity"
        Me.TextBoxCity.Size = New System.Drawing.Size(461, 20)
        Me.TextBoxCity.TabIndex = 5
        '
        'LabelCity
        '
        Me.LabelCity.AutoSize = True
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCity.Location = New System.Drawing.Point(6, 87)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(24, 13)
        Me.LabelCity.TabIndex = 0
        Me.LabelCity.Text = "City"
        '
        'TextboxAddress2
        '
        Me.TextboxAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxAddress2.Location = New System.Drawing.Point(117, 58)
        Me.TextboxAddress2.MaxLength = 100
        Me.TextboxAddress2.Name = "TextboxAddress2"
        Me.TextboxAddress2.Size = New System.Drawing.Size(218, 20)
        Me.TextboxAddress2.TabIndex = 3
        '
        'LabelAddress2
        '
        Me.LabelAddress2.AutoSize = True
        Me.LabelAddress2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress2.Location = New System.Drawing.Point(5, 62)
        Me.LabelAddress2.Name = "LabelAddress2"
        Me.LabelAddress2.Size = New System.Drawing.Size(51, 13)
        Me.LabelAddress2.TabIndex = 0
        Me.LabelAddress2.Text = "Address2"
        '
        'TextboxAddress1
        '
        Me.TextboxAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxAddress1.Location = New System.Drawing.Point(117, 33)
        Me.TextboxAddress1.MaxLength = 100
        Me.TextboxAddress1.Name = "TextboxAddress1"
        Me.TextboxAddress1.Size = New System.Drawing.Size(461, 20)
        Me.TextboxAddress1.TabIndex = 2
        '
        'LabelAddress1
        '
        Me.LabelAddress1.AutoSize = True
        Me.LabelAddress1.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress1.Location = New System.Drawing.Point(5, 37)
        Me.LabelAddress1.Name = "LabelAddress1"
        Me.LabelAddress1.Size = New System.Drawing.Size(51, 13)
        Me.LabelAddress1.TabIndex = 0
        Me.LabelAddress1.Text = "Address1"
        '
        'TextboxBankCode
        '
        Me.TextboxBankCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextboxBankCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBankCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxBankCode.Location = New System.Drawing.Point(490, 8)
        Me.TextboxBankCode.MaxLength = 10
        Me.TextboxBankCode.Name = "TextboxBankCode"
        Me.TextboxBankCode.ReadOnly = True
        Me.TextboxBankCode.Size = New System.Drawing.Size(88, 20)
        Me.TextboxBankCode.TabIndex = 0
        Me.TextboxBankCode.TabStop = False
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelName.Location = New System.Drawing.Point(6, 12)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(71, 13)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Name / Code"
        '
        'TextboxBankName
        '
        Me.TextboxBankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxBankName.Location = New System.Drawing.Point(117, 8)
        Me.TextboxBankName.MaxLength = 50
        Me.TextboxBankName.Name = "TextboxBankName"
        Me.TextboxBankName.Size = New System.Drawing.Size(367, 20)
        Me.TextboxBankName.TabIndex = 1
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(1, 261)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(594, 41)
        Me.panelFooter.TabIndex = 0
        '
        'FormBankMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(595, 304)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FormBankMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Master"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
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
    Private WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents LabelFax As System.Windows.Forms.Label
    Private WithEvents TextBoxEmailId As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmailId As System.Windows.Forms.Label
    Private WithEvents TextBoxphone As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Private WithEvents TextBoxCountry As System.Windows.Forms.TextBox
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Private WithEvents TextBoxZipcode As System.Windows.Forms.TextBox
    Friend WithEvents LabelZipcode As System.Windows.Forms.Label
    Private WithEvents TextBoxState As System.Windows.Forms.TextBox
    Friend WithEvents LabelState As System.Windows.Forms.Label
    Private WithEvents TextBoxCity As System.Windows.Forms.TextBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Private WithEvents TextboxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Private WithEvents TextboxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Private WithEvents TextboxBankCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Private WithEvents TextboxBankName As System.Windows.Forms.TextBox
    Private WithEvents TextBoxOpenningBalance As System.Windows.Forms.TextBox
    Friend WithEvents LabelOpeningBalance As System.Windows.Forms.Label
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents CloseButton As CloseButton.CloseButton
    Friend WithEvents LabelNameError As System.Windows.Forms.Label
End Class
End Namespace
