Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConsigneeMaster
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
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxCustomerCode = New System.Windows.Forms.TextBox()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomerName = New System.Windows.Forms.TextBox()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxAreaCode = New System.Windows.Forms.TextBox()
        Me.LabelAreaCode = New System.Windows.Forms.Label()
        Me.TextBoxFax = New System.Windows.Forms.TextBox()
        Me.LabelFax = New System.Windows.Forms.Label()
        Me.TextBoxEmailid = New System.Windows.Forms.TextBox()
        Me.LabelEmailid = New System.Windows.Forms.Label()
        Me.TextBoxPhone = New System.Windows.Forms.TextBox()
        Me.LabelPhone = New System.Windows.Forms.Label()
        Me.TextBoxCountry = New System.Windows.Forms.TextBox()
        Me.LabelCountry = New System.Windows.Forms.Label()
        Me.TextBoxZipcode = New System.Windows.Forms.TextBox()
        Me.LabelZipcode = New System.Windows.Forms.Label()
        Me.TextBoxState = New System.Windows.Forms.TextBox()
        Me.LabelState = New System.Windows.Forms.Label()
        Me.TextBoxTINNO = New System.Windows.Forms.TextBox()
        Me.LabelTinno = New System.Windows.Forms.Label()
        Me.TextBoxCity = New System.Windows.Forms.TextBox()
        Me.LabelCity = New System.Windows.Forms.Label()
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox()
        Me.LabelAddress2 = New System.Windows.Forms.Label()
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox()
        Me.LabelAddress1 = New System.Windows.Forms.Label()
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox()
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextboxName = New System.Windows.Forms.TextBox()
        Me.lblContactPerson = New System.Windows.Forms.Label()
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
        Me.PanelHeader.Location = New System.Drawing.Point(1, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(595, 45)
        Me.PanelHeader.TabIndex = 15
        Me.PanelHeader.TabStop = True
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(570, 1)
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
        Me.LabelCaption.Location = New System.Drawing.Point(438, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(102, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Consignee"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(593, 41)
        Me.tbrGeneral.TabIndex = 16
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
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.Label3)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomerCode)
        Me.PanelBody.Controls.Add(Me.LabelCustomer)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomerName)
        Me.PanelBody.Controls.Add(Me.CheckBoxActive)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.TextBoxAreaCode)
        Me.PanelBody.Controls.Add(Me.LabelAreaCode)
        Me.PanelBody.Controls.Add(Me.TextBoxFax)
        Me.PanelBody.Controls.Add(Me.LabelFax)
        Me.PanelBody.Controls.Add(Me.TextBoxEmailid)
        Me.PanelBody.Controls.Add(Me.LabelEmailid)
        Me.PanelBody.Controls.Add(Me.TextBoxPhone)
        Me.PanelBody.Controls.Add(Me.LabelPhone)
        Me.PanelBody.Controls.Add(Me.TextBoxCountry)
        Me.PanelBody.Controls.Add(Me.LabelCountry)
        Me.PanelBody.Controls.Add(Me.TextBoxZipcode)
        Me.PanelBody.Controls.Add(Me.LabelZipcode)
        Me.PanelBody.Controls.Add(Me.TextBoxState)
        Me.PanelBody.Controls.Add(Me.LabelState)
        Me.PanelBody.Controls.Add(Me.TextBoxTINNO)
        Me.PanelBody.Controls.Add(Me.LabelTinno)
        Me.PanelBody.Controls.Add(Me.TextBoxCity)
        Me.PanelBody.Controls.Add(Me.LabelCity)
        Me.PanelBody.Controls.Add(Me.TextBoxAddress2)
        Me.PanelBody.Controls.Add(Me.LabelAddress2)
        Me.PanelBody.Controls.Add(Me.TextBoxAddress1)
        Me.PanelBody.Controls.Add(Me.LabelAddress1)
        Me.PanelBody.Controls.Add(Me.TextBoxContactPerson)
        Me.PanelBody.Controls.Add(Me.TextBoxCode)
        Me.PanelBody.Controls.Add(Me.LabelName)
        Me.PanelBody.Controls.Add(Me.TextboxName)
        Me.PanelBody.Controls.Add(Me.lblContactPerson)
        Me.PanelBody.Location = New System.Drawing.Point(1, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(595, 301)
        Me.PanelBody.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(105, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(105, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "*"
        '
        'TextBoxCustomerCode
        '
        Me.TextBoxCustomerCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCustomerCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerCode.Location = New System.Drawing.Point(454, 32)
        Me.TextBoxCustomerCode.MaxLength = 10
        Me.TextBoxCustomerCode.Name = "TextBoxCustomerCode"
        Me.TextBoxCustomerCode.ReadOnly = True
        Me.TextBoxCustomerCode.Size = New System.Drawing.Size(131, 20)
        Me.TextBoxCustomerCode.TabIndex = 40
        Me.TextBoxCustomerCode.TabStop = False
        '
        'LabelCustomer
        '
        Me.LabelCustomer.AutoSize = True
        Me.LabelCustomer.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCustomer.Location = New System.Drawing.Point(2, 36)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(51, 13)
        Me.LabelCustomer.TabIndex = 39
        Me.LabelCustomer.Text = "Customer"
        '
        'TextBoxCustomerName
        '
        Me.TextBoxCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerName.Location = New System.Drawing.Point(122, 33)
        Me.TextBoxCustomerName.MaxLength = 50
        Me.TextBoxCustomerName.Name = "TextBoxCustomerName"
        Me.TextBoxCustomerName.Size = New System.Drawing.Size(324, 20)
        Me.TextBoxCustomerName.TabIndex = 2
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Checked = True
        Me.CheckBoxActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxActive.Location = New System.Drawing.Point(523, 279)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxActive.TabIndex = 17
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(106, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*"
        '
        'TextBoxAreaCode
        '
        Me.TextBoxAreaCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAreaCode.Location = New System.Drawing.Point(123, 141)
        Me.TextBoxAreaCode.MaxLength = 50
        Me.TextBoxAreaCode.Name = "TextBoxAreaCode"
        Me.TextBoxAreaCode.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxAreaCode.TabIndex = 6
        '
        'LabelAreaCode
        '
        Me.LabelAreaCode.AutoSize = True
        Me.LabelAreaCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAreaCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAreaCode.Location = New System.Drawing.Point(3, 144)
        Me.LabelAreaCode.Name = "LabelAreaCode"
        Me.LabelAreaCode.Size = New System.Drawing.Size(57, 13)
        Me.LabelAreaCode.TabIndex = 0
        Me.LabelAreaCode.Text = "Area Code"
        '
        'TextBoxFax
        '
        Me.TextBoxFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFax.Location = New System.Drawing.Point(444, 221)
        Me.TextBoxFax.MaxLength = 20
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxFax.TabIndex = 13
        '
        'LabelFax
        '
        Me.LabelFax.AutoSize = True
        Me.LabelFax.BackColor = System.Drawing.Color.Transparent
        Me.LabelFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelFax.Location = New System.Drawing.Point(386, 225)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(24, 13)
        Me.LabelFax.TabIndex = 0
        Me.LabelFax.Text = "Fax"
        '
        'TextBoxEmailid
        '
        Me.TextBoxEmailid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEmailid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEmailid.Location = New System.Drawing.Point(123, 253)
        Me.TextBoxEmailid.MaxLength = 50
        Me.TextBoxEmailid.Name = "TextBoxEmailid"
        Me.TextBoxEmailid.Size = New System.Drawing.Size(461, 20)
        Me.TextBoxEmailid.TabIndex = 14
        '
        'LabelEmailid
        '
        Me.LabelEmailid.AutoSize = True
        Me.LabelEmailid.BackColor = System.Drawing.Color.Transparent
        Me.LabelEmailid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEmailid.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEmailid.Location = New System.Drawing.Point(3, 256)
        Me.LabelEmailid.Name = "LabelEmailid"
        Me.LabelEmailid.Size = New System.Drawing.Size(46, 13)
        Me.LabelEmailid.TabIndex = 0
        Me.LabelEmailid.Text = "Email ID"
        '
        'TextBoxPhone
        '
        Me.TextBoxPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPhone.Location = New System.Drawing.Point(444, 194)
        Me.TextBoxPhone.MaxLength = 13
        Me.TextBoxPhone.Name = "TextBoxPhone"
        Me.TextBoxPhone.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxPhone.TabIndex = 11
        '
        'LabelPhone
        '
        Me.LabelPhone.AutoSize = True
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPhone.Location = New System.Drawing.Point(386, 198)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(38, 13)
        Me.LabelPhone.TabIndex = 0
        Me.LabelPhone.Text = "Phone"
        '
        'TextBoxCountry
        '
        Me.TextBoxCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCountry.Location = New System.Drawing.Point(123, 223)
        Me.TextBoxCountry.MaxLength = 50
        Me.TextBoxCountry.Name = "TextBoxCountry"
        Me.TextBoxCountry.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxCountry.TabIndex = 12
        '
        'LabelCountry
        '
        Me.LabelCountry.AutoSize = True
        Me.LabelCountry.BackColor = System.Drawing.Color.Transparent
        Me.LabelCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCountry.Location = New System.Drawing.Point(3, 226)
        Me.LabelCountry.Name = "LabelCountry"
        Me.LabelCountry.Size = New System.Drawing.Size(43, 13)
        Me.LabelCountry.TabIndex = 0
        Me.LabelCountry.Text = "Country"
        '
        'TextBoxZipcode
        '
        Me.TextBoxZipcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxZipcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxZipcode.Location = New System.Drawing.Point(444, 166)
        Me.TextBoxZipcode.MaxLength = 20
        Me.TextBoxZipcode.Name = "TextBoxZipcode"
        Me.TextBoxZipcode.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxZipcode.TabIndex = 9
        '
        'LabelZipcode
        '
        Me.LabelZipcode.AutoSize = True
        Me.LabelZipcode.BackColor = System.Drawing.Color.Transparent
        Me.LabelZipcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZipcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelZipcode.Location = New System.Drawing.Point(386, 170)
        Me.LabelZipcode.Name = "LabelZipcode"
        Me.LabelZipcode.Size = New System.Drawing.Size(42, 13)
        Me.LabelZipcode.TabIndex = 0
        Me.LabelZipcode.Text = "PIN No"
        '
        'TextBoxState
        '
        Me.TextBoxState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxState.Location = New System.Drawing.Point(123, 195)
        Me.TextBoxState.MaxLength = 50
        Me.TextBoxState.Name = "TextBoxState"
        Me.TextBoxState.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxState.TabIndex = 10
        '
        'LabelState
        '
        Me.LabelState.AutoSize = True
        Me.LabelState.BackColor = System.Drawing.Color.Transparent
        Me.LabelState.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelState.Location = New System.Drawing.Point(3, 198)
        Me.LabelState.Name = "LabelState"
        Me.LabelState.Size = New System.Drawing.Size(32, 13)
        Me.LabelState.TabIndex = 0
        Me.LabelState.Text = "State"
        '
        'TextBoxTINNO
        '
        Me.TextBoxTINNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTINNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTINNO.Location = New System.Drawing.Point(444, 139)
        Me.TextBoxTINNO.MaxLength = 50
        Me.TextBoxTINNO.Name = "TextBoxTINNO"
        Me.TextBoxTINNO.Size = New System.Drawing.Size(140, 20)
        Me.TextBoxTINNO.TabIndex = 7
        '
        'LabelTinno
        '
        Me.LabelTinno.AutoSize = True
        Me.LabelTinno.BackColor = System.Drawing.Color.Transparent
        Me.LabelTinno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTinno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTinno.Location = New System.Drawing.Point(385, 143)
        Me.LabelTinno.Name = "LabelTinno"
        Me.LabelTinno.Size = New System.Drawing.Size(44, 13)
        Me.LabelTinno.TabIndex = 0
        Me.LabelTinno.Text = "TIN NO"
        '
        'TextBoxCity
        '
        Me.TextBoxCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCity.Location = New System.Drawing.Point(123, 168)
        Me.TextBoxCity.MaxLength = 50
        Me.TextBoxCity.Name = "TextBoxCity"
        Me.TextBoxCity.Size = New System.Drawing.Size(257, 20)
        Me.TextBoxCity.TabIndex = 8
        '
        'LabelCity
        '
        Me.LabelCity.AutoSize = True
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCity.Location = New System.Drawing.Point(3, 171)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(24, 13)
        Me.LabelCity.TabIndex = 0
        Me.LabelCity.Text = "City"
        '
        'TextBoxAddress2
        '
        Me.TextBoxAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress2.Location = New System.Drawing.Point(123, 114)
        Me.TextBoxAddress2.MaxLength = 100
        Me.TextBoxAddress2.Name = "TextBoxAddress2"
        Me.TextBoxAddress2.Size = New System.Drawing.Size(461, 20)
        Me.TextBoxAddress2.TabIndex = 5
        '
        'LabelAddress2
        '
        Me.LabelAddress2.AutoSize = True
        Me.LabelAddress2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress2.Location = New System.Drawing.Point(3, 117)
        Me.LabelAddress2.Name = "LabelAddress2"
        Me.LabelAddress2.Size = New System.Drawing.Size(54, 13)
        Me.LabelAddress2.TabIndex = 0
        Me.LabelAddress2.Text = "Address 2"
        '
        'TextBoxAddress1
        '
        Me.TextBoxAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress1.Location = New System.Drawing.Point(123, 88)
        Me.TextBoxAddress1.MaxLength = 100
        Me.TextBoxAddress1.Name = "TextBoxAddress1"
        Me.TextBoxAddress1.Size = New System.Drawing.Size(461, 20)
        Me.TextBoxAddress1.TabIndex = 4
        '
        'LabelAddress1
        '
        Me.LabelAddress1.AutoSize = True
        Me.LabelAddress1.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress1.Location = New System.Drawing.Point(3, 91)
        Me.LabelAddress1.Name = "LabelAddress1"
        Me.LabelAddress1.Size = New System.Drawing.Size(54, 13)
        Me.LabelAddress1.TabIndex = 0
        Me.LabelAddress1.Text = "Address 1"
        '
        'TextBoxContactPerson
        '
        Me.TextBoxContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxContactPerson.Location = New System.Drawing.Point(123, 62)
        Me.TextBoxContactPerson.MaxLength = 50
        Me.TextBoxContactPerson.Name = "TextBoxContactPerson"
        Me.TextBoxContactPerson.Size = New System.Drawing.Size(461, 20)
        Me.TextBoxContactPerson.TabIndex = 3
        '
        'TextBoxCode
        '
        Me.TextBoxCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCode.Location = New System.Drawing.Point(454, 6)
        Me.TextBoxCode.MaxLength = 10
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.ReadOnly = True
        Me.TextBoxCode.Size = New System.Drawing.Size(131, 20)
        Me.TextBoxCode.TabIndex = 0
        Me.TextBoxCode.TabStop = False
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelName.Location = New System.Drawing.Point(3, 10)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(71, 13)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Name / Code"
        '
        'TextboxName
        '
        Me.TextboxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxName.Location = New System.Drawing.Point(123, 7)
        Me.TextboxName.MaxLength = 50
        Me.TextboxName.Name = "TextboxName"
        Me.TextboxName.Size = New System.Drawing.Size(324, 20)
        Me.TextboxName.TabIndex = 1
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblContactPerson.Location = New System.Drawing.Point(3, 65)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(80, 13)
        Me.lblContactPerson.TabIndex = 0
        Me.lblContactPerson.Text = "Contact Person"
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(1, 344)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(595, 35)
        Me.panelFooter.TabIndex = 0
        '
        'FormConsigneeMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(596, 379)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FormConsigneeMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consignee"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelHeader As Panel
    Private WithEvents LabelCaption As Label
    Friend WithEvents tbrGeneral As ToolBar
    Friend WithEvents ToolBarButton1 As ToolBarButton
    Friend WithEvents ToolBarButton2 As ToolBarButton
    Friend WithEvents ToolBarButton3 As ToolBarButton
    Friend WithEvents ToolBarButton4 As ToolBarButton
    Friend WithEvents ToolBarButton5 As ToolBarButton
    Friend WithEvents ToolBarButton6 As ToolBarButton
    Friend WithEvents ToolBarButton7 As ToolBarButton
    Friend WithEvents ToolBarButton8 As ToolBarButton
    Friend WithEvents ToolBarButton9 As ToolBarButton
    Friend WithEvents PanelBody As Panel
    Private WithEvents TextBoxCode As TextBox
    Friend WithEvents LabelName As Label
    Private WithEvents TextboxName As TextBox
    Friend WithEvents lblContactPerson As Label
    Private WithEvents TextBoxContactPerson As TextBox
    Private WithEvents TextBoxCountry As TextBox
    Friend WithEvents LabelCountry As Label
    Private WithEvents TextBoxZipcode As TextBox
    Friend WithEvents LabelZipcode As Label
    Private WithEvents TextBoxState As TextBox
    Friend WithEvents LabelState As Label
    Private WithEvents TextBoxTINNO As TextBox
    Friend WithEvents LabelTinno As Label
    Private WithEvents TextBoxCity As TextBox
    Friend WithEvents LabelCity As Label
    Private WithEvents TextBoxAddress2 As TextBox
    Friend WithEvents LabelAddress2 As Label
    Private WithEvents TextBoxAddress1 As TextBox
    Friend WithEvents LabelAddress1 As Label
    Private WithEvents TextBoxEmailid As TextBox
    Friend WithEvents LabelEmailid As Label
    Private WithEvents TextBoxPhone As TextBox
    Friend WithEvents LabelPhone As Label
    Private WithEvents panelFooter As Panel
    Private WithEvents TextBoxFax As TextBox
    Friend WithEvents LabelFax As Label
    Friend WithEvents CloseButton As CloseButton.CloseButton
    Private WithEvents TextBoxAreaCode As TextBox
    Friend WithEvents LabelAreaCode As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolBarButton10 As ToolBarButton
    Friend WithEvents CheckBoxActive As CheckBox
    Friend WithEvents Label3 As Label
    Private WithEvents TextBoxCustomerCode As TextBox
    Friend WithEvents LabelCustomer As Label
    Private WithEvents TextBoxCustomerName As TextBox
    Friend WithEvents Label2 As Label
End Class
End Namespace
