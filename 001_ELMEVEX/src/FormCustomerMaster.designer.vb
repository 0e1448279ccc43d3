Namespace ELMEVEX
Partial Class FormCustomerMaster
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCustomerMaster))
        Me.PanelHeader = New System.Windows.Forms.Panel()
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
        Me.TabCustomer = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PnlBasic = New System.Windows.Forms.Panel()
        Me.pnlRef = New System.Windows.Forms.Panel()
        Me.ButtonRowAdd = New System.Windows.Forms.Button()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonRowDelete = New System.Windows.Forms.Button()
        Me.btnSubclose = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtsubTotal = New System.Windows.Forms.TextBox()
        Me.lbltotal = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.CheckBoxWportal = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCustomerHO = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBoxDistance = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CmbPoAprvalreq = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Chk0sales = New System.Windows.Forms.CheckBox()
        Me.ChkAprovalIndened = New System.Windows.Forms.CheckBox()
        Me.Chkpromotional = New System.Windows.Forms.CheckBox()
        Me.GrpSalesAccTax = New System.Windows.Forms.GroupBox()
        Me.CmbNatureofTrans = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtTransTax = New System.Windows.Forms.TextBox()
        Me.CheckBoxState = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCity = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox()
        Me.GrpTaxDtls = New System.Windows.Forms.GroupBox()
        Me.CmbTaxType = New System.Windows.Forms.ComboBox()
        Me.txtTaxPer = New System.Windows.Forms.TextBox()
        Me.lblTaxLedgerType = New System.Windows.Forms.Label()
        Me.lblTaxTypeMan = New System.Windows.Forms.Label()
        Me.lblTaxType = New System.Windows.Forms.Label()
        Me.CmbTaxPerType = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GrpOpenBal = New System.Windows.Forms.GroupBox()
        Me.DtpClosingBalDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelClosingBal = New System.Windows.Forms.Label()
        Me.txtClosingBal = New System.Windows.Forms.TextBox()
        Me.CmbClosingBalType = New System.Windows.Forms.ComboBox()
        Me.CheckBoxCreditLmt = New System.Windows.Forms.CheckBox()
        Me.btnAddRef = New System.Windows.Forms.Button()
        Me.DtpOpenDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxexceedamount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBoxCreditLimit = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtOpeningBal = New System.Windows.Forms.TextBox()
        Me.CmbOpenBalType = New System.Windows.Forms.ComboBox()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.CmbCountry = New System.Windows.Forms.ComboBox()
        Me.LbVAt = New System.Windows.Forms.Label()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.ChkBxWalkin = New System.Windows.Forms.CheckBox()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.TextboxName = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUnderGrp = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtCRMId = New System.Windows.Forms.TextBox()
        Me.txtUUGrp = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.TextBoxPurchaseEmail = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBoxAccountsEmail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblContactPerson = New System.Windows.Forms.Label()
        Me.LabelType = New System.Windows.Forms.Label()
        Me.txtEmailId = New System.Windows.Forms.TextBox()
        Me.txtAreaCode = New System.Windows.Forms.TextBox()
        Me.LabelAreaCode = New System.Windows.Forms.Label()
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox()
        Me.TextBoxFax = New System.Windows.Forms.TextBox()
        Me.LabelFax = New System.Windows.Forms.Label()
        Me.LabelAddress1 = New System.Windows.Forms.Label()
        Me.LabelAddress2 = New System.Windows.Forms.Label()
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox()
        Me.LabelCountry = New System.Windows.Forms.Label()
        Me.LabelCity = New System.Windows.Forms.Label()
        Me.txtPinCode = New System.Windows.Forms.TextBox()
        Me.LabelZipcode = New System.Windows.Forms.Label()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelPhone = New System.Windows.Forms.Label()
        Me.Chckhldmail = New System.Windows.Forms.CheckBox()
        Me.TextBoxPEPwd = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBoxCustomerHo_id = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PnlGSTDtls = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChckboxIgstApplicable = New System.Windows.Forms.CheckBox()
        Me.BtnValidate = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGSTNo = New System.Windows.Forms.TextBox()
        Me.LabelTinno = New System.Windows.Forms.Label()
        Me.CmbRegType = New System.Windows.Forms.ComboBox()
        Me.TextBoxTINNO = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPanNo = New System.Windows.Forms.TextBox()
        Me.DTPRegDate = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GrpBank = New System.Windows.Forms.GroupBox()
        Me.TextBoxGPAYNO = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBoxBank = New System.Windows.Forms.TextBox()
        Me.Labelbank = New System.Windows.Forms.Label()
        Me.txtSwiftCode = New System.Windows.Forms.TextBox()
        Me.label15 = New System.Windows.Forms.Label()
        Me.txtMICR = New System.Windows.Forms.TextBox()
        Me.label14 = New System.Windows.Forms.Label()
        Me.txtIFSC = New System.Windows.Forms.TextBox()
        Me.label13 = New System.Windows.Forms.Label()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.txtAccNo = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DTPExpiryDate = New System.Windows.Forms.DateTimePicker()
        Me.txtSTNo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbprefix = New System.Windows.Forms.ComboBox()
        Me.CheckBoxCompany = New System.Windows.Forms.CheckBox()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.TabCustomer.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PnlBasic.SuspendLayout()
        Me.pnlRef.SuspendLayout()
        CType(Me.btnSubclose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GrpSalesAccTax.SuspendLayout()
        Me.GrpTaxDtls.SuspendLayout()
        Me.GrpOpenBal.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PnlGSTDtls.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrpBank.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.PanelHeader.Location = New System.Drawing.Point(1, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(715, 46)
        Me.PanelHeader.TabIndex = 0
        Me.PanelHeader.TabStop = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(476, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(154, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Accounts Ledger"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(713, 42)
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
        Me.PanelBody.Controls.Add(Me.TabCustomer)
        Me.PanelBody.Location = New System.Drawing.Point(1, 49)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(715, 564)
        Me.PanelBody.TabIndex = 0
        '
        'TabCustomer
        '
        Me.TabCustomer.Controls.Add(Me.TabPage1)
        Me.TabCustomer.Controls.Add(Me.TabPage2)
        Me.TabCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TabCustomer.Location = New System.Drawing.Point(5, 3)
        Me.TabCustomer.Name = "TabCustomer"
        Me.TabCustomer.SelectedIndex = 0
        Me.TabCustomer.Size = New System.Drawing.Size(705, 560)
        Me.TabCustomer.TabIndex = 28
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.PnlBasic)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(697, 532)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Basic Details"
        '
        'PnlBasic
        '
        Me.PnlBasic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBasic.Controls.Add(Me.pnlRef)
        Me.PnlBasic.Controls.Add(Me.CheckBoxWportal)
        Me.PnlBasic.Controls.Add(Me.CheckBoxCustomerHO)
        Me.PnlBasic.Controls.Add(Me.Label35)
        Me.PnlBasic.Controls.Add(Me.TextBoxDistance)
        Me.PnlBasic.Controls.Add(Me.Label34)
        Me.PnlBasic.Controls.Add(Me.Label32)
        Me.PnlBasic.Controls.Add(Me.Label31)
        Me.PnlBasic.Controls.Add(Me.GroupBox2)
        Me.PnlBasic.Controls.Add(Me.Chk0sales)
        Me.PnlBasic.Controls.Add(Me.ChkAprovalIndened)
        Me.PnlBasic.Controls.Add(Me.Chkpromotional)
        Me.PnlBasic.Controls.Add(Me.GrpSalesAccTax)
        Me.PnlBasic.Controls.Add(Me.CheckBoxState)
        Me.PnlBasic.Controls.Add(Me.CheckBoxCity)
        Me.PnlBasic.Controls.Add(Me.Label24)
        Me.PnlBasic.Controls.Add(Me.Label23)
        Me.PnlBasic.Controls.Add(Me.TextBoxContactPerson)
        Me.PnlBasic.Controls.Add(Me.GrpTaxDtls)
        Me.PnlBasic.Controls.Add(Me.Button3)
        Me.PnlBasic.Controls.Add(Me.Button2)
        Me.PnlBasic.Controls.Add(Me.GrpOpenBal)
        Me.PnlBasic.Controls.Add(Me.CmbCity)
        Me.PnlBasic.Controls.Add(Me.CmbState)
        Me.PnlBasic.Controls.Add(Me.CmbCountry)
        Me.PnlBasic.Controls.Add(Me.LbVAt)
        Me.PnlBasic.Controls.Add(Me.CheckBoxActive)
        Me.PnlBasic.Controls.Add(Me.ChkBxWalkin)
        Me.PnlBasic.Controls.Add(Me.TextBoxCompany)
        Me.PnlBasic.Controls.Add(Me.LabelCompany)
        Me.PnlBasic.Controls.Add(Me.TextBoxCode)
        Me.PnlBasic.Controls.Add(Me.TextboxName)
        Me.PnlBasic.Controls.Add(Me.LabelName)
        Me.PnlBasic.Controls.Add(Me.Label1)
        Me.PnlBasic.Controls.Add(Me.Label20)
        Me.PnlBasic.Controls.Add(Me.txtUnderGrp)
        Me.PnlBasic.Controls.Add(Me.Label10)
        Me.PnlBasic.Controls.Add(Me.txtStateCode)
        Me.PnlBasic.Controls.Add(Me.txtCRMId)
        Me.PnlBasic.Controls.Add(Me.txtUUGrp)
        Me.PnlBasic.Controls.Add(Me.Label8)
        Me.PnlBasic.Controls.Add(Me.ComboBoxType)
        Me.PnlBasic.Controls.Add(Me.TextBoxPurchaseEmail)
        Me.PnlBasic.Controls.Add(Me.Label25)
        Me.PnlBasic.Controls.Add(Me.Label5)
        Me.PnlBasic.Controls.Add(Me.Label26)
        Me.PnlBasic.Controls.Add(Me.TextBoxAccountsEmail)
        Me.PnlBasic.Controls.Add(Me.Label4)
        Me.PnlBasic.Controls.Add(Me.Label27)
        Me.PnlBasic.Controls.Add(Me.lblContactPerson)
        Me.PnlBasic.Controls.Add(Me.LabelType)
        Me.PnlBasic.Controls.Add(Me.txtEmailId)
        Me.PnlBasic.Controls.Add(Me.txtAreaCode)
        Me.PnlBasic.Controls.Add(Me.LabelAreaCode)
        Me.PnlBasic.Controls.Add(Me.TextBoxAddress1)
        Me.PnlBasic.Controls.Add(Me.TextBoxFax)
        Me.PnlBasic.Controls.Add(Me.LabelFax)
        Me.PnlBasic.Controls.Add(Me.LabelAddress1)
        Me.PnlBasic.Controls.Add(Me.LabelAddress2)
        Me.PnlBasic.Controls.Add(Me.TextBoxAddress2)
        Me.PnlBasic.Controls.Add(Me.LabelCountry)
        Me.PnlBasic.Controls.Add(Me.LabelCity)
        Me.PnlBasic.Controls.Add(Me.txtPinCode)
        Me.PnlBasic.Controls.Add(Me.LabelZipcode)
        Me.PnlBasic.Controls.Add(Me.txtPhone)
        Me.PnlBasic.Controls.Add(Me.Label3)
        Me.PnlBasic.Controls.Add(Me.LabelPhone)
        Me.PnlBasic.Controls.Add(Me.Chckhldmail)
        Me.PnlBasic.Controls.Add(Me.TextBoxPEPwd)
        Me.PnlBasic.Controls.Add(Me.Label37)
        Me.PnlBasic.Controls.Add(Me.ComboBoxCustomerHo_id)
        Me.PnlBasic.Controls.Add(Me.Label36)
        Me.PnlBasic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBasic.Location = New System.Drawing.Point(3, 3)
        Me.PnlBasic.Name = "PnlBasic"
        Me.PnlBasic.Size = New System.Drawing.Size(691, 526)
        Me.PnlBasic.TabIndex = 0
        '
        'pnlRef
        '
        Me.pnlRef.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRef.Controls.Add(Me.ButtonRowAdd)
        Me.pnlRef.Controls.Add(Me.ButtonRowDelete)
        Me.pnlRef.Controls.Add(Me.btnSubclose)
        Me.pnlRef.Controls.Add(Me.Button1)
        Me.pnlRef.Controls.Add(Me.txtsubTotal)
        Me.pnlRef.Controls.Add(Me.lbltotal)
        Me.pnlRef.Controls.Add(Me.Label22)
        Me.pnlRef.Controls.Add(Me.GridDetails)
        Me.pnlRef.Location = New System.Drawing.Point(173, 115)
        Me.pnlRef.Name = "pnlRef"
        Me.pnlRef.Size = New System.Drawing.Size(419, 215)
        Me.pnlRef.TabIndex = 44
        '
        'ButtonRowAdd
        '
        Me.ButtonRowAdd.BackColor = System.Drawing.Color.Transparent
        Me.ButtonRowAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRowAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRowAdd.ImageIndex = 7
        Me.ButtonRowAdd.ImageList = Me.imgIcon
        Me.ButtonRowAdd.Location = New System.Drawing.Point(6, 182)
        Me.ButtonRowAdd.Name = "ButtonRowAdd"
        Me.ButtonRowAdd.Size = New System.Drawing.Size(24, 25)
        Me.ButtonRowAdd.TabIndex = 102
        Me.ButtonRowAdd.TabStop = False
        Me.ButtonRowAdd.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "")
        Me.imgIcon.Images.SetKeyName(1, "")
        Me.imgIcon.Images.SetKeyName(2, "")
        Me.imgIcon.Images.SetKeyName(3, "")
        Me.imgIcon.Images.SetKeyName(4, "")
        Me.imgIcon.Images.SetKeyName(5, "")
        Me.imgIcon.Images.SetKeyName(6, "")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        '
        'ButtonRowDelete
        '
        Me.ButtonRowDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonRowDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRowDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRowDelete.ImageIndex = 8
        Me.ButtonRowDelete.ImageList = Me.imgIcon
        Me.ButtonRowDelete.Location = New System.Drawing.Point(36, 182)
        Me.ButtonRowDelete.Name = "ButtonRowDelete"
        Me.ButtonRowDelete.Size = New System.Drawing.Size(24, 24)
        Me.ButtonRowDelete.TabIndex = 101
        Me.ButtonRowDelete.TabStop = False
        '
        'btnSubclose
        '
        Me.btnSubclose.BackColor = System.Drawing.Color.Transparent
        Me.btnSubclose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSubclose.Image = CType(resources.GetObject("btnSubclose.Image"), System.Drawing.Image)
        Me.btnSubclose.Location = New System.Drawing.Point(384, 7)
        Me.btnSubclose.Name = "btnSubclose"
        Me.btnSubclose.Size = New System.Drawing.Size(20, 18)
        Me.btnSubclose.TabIndex = 100
        Me.btnSubclose.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(185, 182)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 26)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtsubTotal
        '
        Me.txtsubTotal.BackColor = System.Drawing.SystemColors.Info
        Me.txtsubTotal.Enabled = False
        Me.txtsubTotal.Location = New System.Drawing.Point(309, 186)
        Me.txtsubTotal.Name = "txtsubTotal"
        Me.txtsubTotal.Size = New System.Drawing.Size(100, 21)
        Me.txtsubTotal.TabIndex = 7
        Me.txtsubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbltotal
        '
        Me.lbltotal.AutoSize = True
        Me.lbltotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lbltotal.Location = New System.Drawing.Point(264, 189)
        Me.lbltotal.Name = "lbltotal"
        Me.lbltotal.Size = New System.Drawing.Size(39, 15)
        Me.lbltotal.TabIndex = 6
        Me.lbltotal.Text = "Total"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(112, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(198, 15)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Opening Outstanding Invoices"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(2, 28)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(412, 144)
        Me.GridDetails.TabIndex = 0
        '
        'CheckBoxWportal
        '
        Me.CheckBoxWportal.AutoSize = True
        Me.CheckBoxWportal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.CheckBoxWportal.Location = New System.Drawing.Point(589, 10)
        Me.CheckBoxWportal.Name = "CheckBoxWportal"
        Me.CheckBoxWportal.Size = New System.Drawing.Size(63, 17)
        Me.CheckBoxWportal.TabIndex = 106
        Me.CheckBoxWportal.Text = "Wportal"
        Me.CheckBoxWportal.UseVisualStyleBackColor = True
        '
        'CheckBoxCustomerHO
        '
        Me.CheckBoxCustomerHO.AutoSize = True
        Me.CheckBoxCustomerHO.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCustomerHO.Location = New System.Drawing.Point(644, 395)
        Me.CheckBoxCustomerHO.Name = "CheckBoxCustomerHO"
        Me.CheckBoxCustomerHO.Size = New System.Drawing.Size(41, 17)
        Me.CheckBoxCustomerHO.TabIndex = 31
        Me.CheckBoxCustomerHO.Text = "HO"
        Me.CheckBoxCustomerHO.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(610, 206)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(27, 13)
        Me.Label35.TabIndex = 105
        Me.Label35.Text = "Kms"
        '
        'TextBoxDistance
        '
        Me.TextBoxDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDistance.Location = New System.Drawing.Point(556, 202)
        Me.TextBoxDistance.MaxLength = 50
        Me.TextBoxDistance.Name = "TextBoxDistance"
        Me.TextBoxDistance.Size = New System.Drawing.Size(52, 21)
        Me.TextBoxDistance.TabIndex = 104
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(501, 204)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 15)
        Me.Label34.TabIndex = 103
        Me.Label34.Text = "Distance"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(28, 201)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 15)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "*"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(383, 203)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(12, 15)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "*"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CmbPoAprvalreq)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(348, 346)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(215, 48)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PO Approval Level"
        Me.GroupBox2.Visible = False
        '
        'CmbPoAprvalreq
        '
        Me.CmbPoAprvalreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPoAprvalreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbPoAprvalreq.FormattingEnabled = True
        Me.CmbPoAprvalreq.IntegralHeight = False
        Me.CmbPoAprvalreq.ItemHeight = 15
        Me.CmbPoAprvalreq.Items.AddRange(New Object() {"--Select--", "Level 1", "Level 2", "Level 3"})
        Me.CmbPoAprvalreq.Location = New System.Drawing.Point(9, 18)
        Me.CmbPoAprvalreq.Name = "CmbPoAprvalreq"
        Me.CmbPoAprvalreq.Size = New System.Drawing.Size(188, 23)
        Me.CmbPoAprvalreq.TabIndex = 22
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(3, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 15)
        Me.Label30.TabIndex = 0
        '
        'Chk0sales
        '
        Me.Chk0sales.AutoSize = True
        Me.Chk0sales.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk0sales.Location = New System.Drawing.Point(336, 277)
        Me.Chk0sales.Name = "Chk0sales"
        Me.Chk0sales.Size = New System.Drawing.Size(85, 19)
        Me.Chk0sales.TabIndex = 0
        Me.Chk0sales.Text = "Zero Sales"
        Me.Chk0sales.UseVisualStyleBackColor = True
        Me.Chk0sales.Visible = False
        '
        'ChkAprovalIndened
        '
        Me.ChkAprovalIndened.AutoSize = True
        Me.ChkAprovalIndened.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ChkAprovalIndened.Location = New System.Drawing.Point(432, 300)
        Me.ChkAprovalIndened.Name = "ChkAprovalIndened"
        Me.ChkAprovalIndened.Size = New System.Drawing.Size(150, 17)
        Me.ChkAprovalIndened.TabIndex = 0
        Me.ChkAprovalIndened.Text = "Indend Approval Required"
        Me.ChkAprovalIndened.UseVisualStyleBackColor = True
        '
        'Chkpromotional
        '
        Me.Chkpromotional.AutoSize = True
        Me.Chkpromotional.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkpromotional.Location = New System.Drawing.Point(335, 301)
        Me.Chkpromotional.Name = "Chkpromotional"
        Me.Chkpromotional.Size = New System.Drawing.Size(93, 19)
        Me.Chkpromotional.TabIndex = 0
        Me.Chkpromotional.Text = "Promotional"
        Me.Chkpromotional.UseVisualStyleBackColor = True
        Me.Chkpromotional.Visible = False
        '
        'GrpSalesAccTax
        '
        Me.GrpSalesAccTax.Controls.Add(Me.CmbNatureofTrans)
        Me.GrpSalesAccTax.Controls.Add(Me.Label29)
        Me.GrpSalesAccTax.Controls.Add(Me.txtTransTax)
        Me.GrpSalesAccTax.Location = New System.Drawing.Point(365, 348)
        Me.GrpSalesAccTax.Name = "GrpSalesAccTax"
        Me.GrpSalesAccTax.Size = New System.Drawing.Size(322, 48)
        Me.GrpSalesAccTax.TabIndex = 49
        Me.GrpSalesAccTax.TabStop = False
        Me.GrpSalesAccTax.Text = "Nature of Trans."
        Me.GrpSalesAccTax.Visible = False
        '
        'CmbNatureofTrans
        '
        Me.CmbNatureofTrans.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNatureofTrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbNatureofTrans.FormattingEnabled = True
        Me.CmbNatureofTrans.IntegralHeight = False
        Me.CmbNatureofTrans.ItemHeight = 15
        Me.CmbNatureofTrans.Items.AddRange(New Object() {"Not Applicable", "Sales to SEZ - Taxable", "Sales to Consumer - Taxable"})
        Me.CmbNatureofTrans.Location = New System.Drawing.Point(96, 18)
        Me.CmbNatureofTrans.Name = "CmbNatureofTrans"
        Me.CmbNatureofTrans.Size = New System.Drawing.Size(188, 23)
        Me.CmbNatureofTrans.TabIndex = 22
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(3, 21)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 15)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Nature of Trans."
        '
        'txtTransTax
        '
        Me.txtTransTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTransTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtTransTax.Location = New System.Drawing.Point(287, 19)
        Me.txtTransTax.MaxLength = 20
        Me.txtTransTax.Name = "txtTransTax"
        Me.txtTransTax.Size = New System.Drawing.Size(30, 21)
        Me.txtTransTax.TabIndex = 23
        Me.txtTransTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxState
        '
        Me.CheckBoxState.AutoSize = True
        Me.CheckBoxState.Location = New System.Drawing.Point(472, 325)
        Me.CheckBoxState.Name = "CheckBoxState"
        Me.CheckBoxState.Size = New System.Drawing.Size(142, 19)
        Me.CheckBoxState.TabIndex = 48
        Me.CheckBoxState.Text = "Include State for Print"
        Me.CheckBoxState.UseVisualStyleBackColor = True
        '
        'CheckBoxCity
        '
        Me.CheckBoxCity.AutoSize = True
        Me.CheckBoxCity.Location = New System.Drawing.Point(336, 326)
        Me.CheckBoxCity.Name = "CheckBoxCity"
        Me.CheckBoxCity.Size = New System.Drawing.Size(133, 19)
        Me.CheckBoxCity.TabIndex = 48
        Me.CheckBoxCity.Text = "Include City for Print"
        Me.CheckBoxCity.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(54, 252)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(12, 15)
        Me.Label24.TabIndex = 47
        Me.Label24.Text = "*"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(45, 227)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(12, 15)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "*"
        '
        'TextBoxContactPerson
        '
        Me.TextBoxContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxContactPerson.Location = New System.Drawing.Point(118, 88)
        Me.TextBoxContactPerson.MaxLength = 50
        Me.TextBoxContactPerson.Name = "TextBoxContactPerson"
        Me.TextBoxContactPerson.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxContactPerson.TabIndex = 3
        '
        'GrpTaxDtls
        '
        Me.GrpTaxDtls.Controls.Add(Me.CmbTaxType)
        Me.GrpTaxDtls.Controls.Add(Me.txtTaxPer)
        Me.GrpTaxDtls.Controls.Add(Me.lblTaxLedgerType)
        Me.GrpTaxDtls.Controls.Add(Me.lblTaxTypeMan)
        Me.GrpTaxDtls.Controls.Add(Me.lblTaxType)
        Me.GrpTaxDtls.Controls.Add(Me.CmbTaxPerType)
        Me.GrpTaxDtls.Location = New System.Drawing.Point(351, 424)
        Me.GrpTaxDtls.Name = "GrpTaxDtls"
        Me.GrpTaxDtls.Size = New System.Drawing.Size(321, 81)
        Me.GrpTaxDtls.TabIndex = 21
        Me.GrpTaxDtls.TabStop = False
        Me.GrpTaxDtls.Text = "Tax Details"
        '
        'CmbTaxType
        '
        Me.CmbTaxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbTaxType.FormattingEnabled = True
        Me.CmbTaxType.IntegralHeight = False
        Me.CmbTaxType.ItemHeight = 15
        Me.CmbTaxType.Items.AddRange(New Object() {"CGST", "SGST", "IGST", "Cess"})
        Me.CmbTaxType.Location = New System.Drawing.Point(121, 17)
        Me.CmbTaxType.Name = "CmbTaxType"
        Me.CmbTaxType.Size = New System.Drawing.Size(117, 23)
        Me.CmbTaxType.TabIndex = 22
        '
        'txtTaxPer
        '
        Me.txtTaxPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtTaxPer.Location = New System.Drawing.Point(244, 18)
        Me.txtTaxPer.MaxLength = 20
        Me.txtTaxPer.Name = "txtTaxPer"
        Me.txtTaxPer.Size = New System.Drawing.Size(71, 21)
        Me.txtTaxPer.TabIndex = 23
        Me.txtTaxPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTaxLedgerType
        '
        Me.lblTaxLedgerType.AutoSize = True
        Me.lblTaxLedgerType.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxLedgerType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblTaxLedgerType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTaxLedgerType.Location = New System.Drawing.Point(8, 49)
        Me.lblTaxLedgerType.Name = "lblTaxLedgerType"
        Me.lblTaxLedgerType.Size = New System.Drawing.Size(98, 15)
        Me.lblTaxLedgerType.TabIndex = 0
        Me.lblTaxLedgerType.Text = "Tax Ledger Type"
        '
        'lblTaxTypeMan
        '
        Me.lblTaxTypeMan.AutoSize = True
        Me.lblTaxTypeMan.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxTypeMan.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxTypeMan.ForeColor = System.Drawing.Color.Red
        Me.lblTaxTypeMan.Location = New System.Drawing.Point(103, 19)
        Me.lblTaxTypeMan.Name = "lblTaxTypeMan"
        Me.lblTaxTypeMan.Size = New System.Drawing.Size(15, 13)
        Me.lblTaxTypeMan.TabIndex = 0
        Me.lblTaxTypeMan.Text = "*"
        '
        'lblTaxType
        '
        Me.lblTaxType.AutoSize = True
        Me.lblTaxType.BackColor = System.Drawing.Color.Transparent
        Me.lblTaxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblTaxType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblTaxType.Location = New System.Drawing.Point(8, 21)
        Me.lblTaxType.Name = "lblTaxType"
        Me.lblTaxType.Size = New System.Drawing.Size(84, 15)
        Me.lblTaxType.TabIndex = 0
        Me.lblTaxType.Text = "Tax Type / Per"
        '
        'CmbTaxPerType
        '
        Me.CmbTaxPerType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxPerType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbTaxPerType.FormattingEnabled = True
        Me.CmbTaxPerType.IntegralHeight = False
        Me.CmbTaxPerType.ItemHeight = 15
        Me.CmbTaxPerType.Items.AddRange(New Object() {"Input", "Output"})
        Me.CmbTaxPerType.Location = New System.Drawing.Point(121, 45)
        Me.CmbTaxPerType.Name = "CmbTaxPerType"
        Me.CmbTaxPerType.Size = New System.Drawing.Size(117, 23)
        Me.CmbTaxPerType.TabIndex = 25
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(596, 32)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(38, 25)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "...."
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(554, 32)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(38, 25)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "...."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'GrpOpenBal
        '
        Me.GrpOpenBal.Controls.Add(Me.DtpClosingBalDate)
        Me.GrpOpenBal.Controls.Add(Me.LabelClosingBal)
        Me.GrpOpenBal.Controls.Add(Me.txtClosingBal)
        Me.GrpOpenBal.Controls.Add(Me.CmbClosingBalType)
        Me.GrpOpenBal.Controls.Add(Me.CheckBoxCreditLmt)
        Me.GrpOpenBal.Controls.Add(Me.btnAddRef)
        Me.GrpOpenBal.Controls.Add(Me.DtpOpenDate)
        Me.GrpOpenBal.Controls.Add(Me.TextBoxexceedamount)
        Me.GrpOpenBal.Controls.Add(Me.Label2)
        Me.GrpOpenBal.Controls.Add(Me.Label17)
        Me.GrpOpenBal.Controls.Add(Me.TextBoxCreditLimit)
        Me.GrpOpenBal.Controls.Add(Me.Label28)
        Me.GrpOpenBal.Controls.Add(Me.txtOpeningBal)
        Me.GrpOpenBal.Controls.Add(Me.CmbOpenBalType)
        Me.GrpOpenBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.GrpOpenBal.Location = New System.Drawing.Point(5, 352)
        Me.GrpOpenBal.Name = "GrpOpenBal"
        Me.GrpOpenBal.Size = New System.Drawing.Size(340, 169)
        Me.GrpOpenBal.TabIndex = 16
        Me.GrpOpenBal.TabStop = False
        Me.GrpOpenBal.Text = "Opening Balance"
        '
        'DtpClosingBalDate
        '
        Me.DtpClosingBalDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpClosingBalDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpClosingBalDate.Location = New System.Drawing.Point(244, 54)
        Me.DtpClosingBalDate.Name = "DtpClosingBalDate"
        Me.DtpClosingBalDate.Size = New System.Drawing.Size(89, 21)
        Me.DtpClosingBalDate.TabIndex = 37
        Me.DtpClosingBalDate.Visible = False
        '
        'LabelClosingBal
        '
        Me.LabelClosingBal.AutoSize = True
        Me.LabelClosingBal.BackColor = System.Drawing.Color.Transparent
        Me.LabelClosingBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelClosingBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelClosingBal.Location = New System.Drawing.Point(6, 56)
        Me.LabelClosingBal.Name = "LabelClosingBal"
        Me.LabelClosingBal.Size = New System.Drawing.Size(69, 15)
        Me.LabelClosingBal.TabIndex = 34
        Me.LabelClosingBal.Text = "Closing Bal"
        Me.LabelClosingBal.Visible = False
        '
        'txtClosingBal
        '
        Me.txtClosingBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtClosingBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClosingBal.Location = New System.Drawing.Point(91, 54)
        Me.txtClosingBal.MaxLength = 50
        Me.txtClosingBal.Name = "txtClosingBal"
        Me.txtClosingBal.Size = New System.Drawing.Size(94, 21)
        Me.txtClosingBal.TabIndex = 35
        Me.txtClosingBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtClosingBal.Visible = False
        '
        'CmbClosingBalType
        '
        Me.CmbClosingBalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbClosingBalType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbClosingBalType.FormattingEnabled = True
        Me.CmbClosingBalType.IntegralHeight = False
        Me.CmbClosingBalType.ItemHeight = 15
        Me.CmbClosingBalType.Items.AddRange(New Object() {"Dr", "Cr"})
        Me.CmbClosingBalType.Location = New System.Drawing.Point(191, 53)
        Me.CmbClosingBalType.Name = "CmbClosingBalType"
        Me.CmbClosingBalType.Size = New System.Drawing.Size(48, 23)
        Me.CmbClosingBalType.TabIndex = 36
        Me.CmbClosingBalType.Visible = False
        '
        'CheckBoxCreditLmt
        '
        Me.CheckBoxCreditLmt.AutoSize = True
        Me.CheckBoxCreditLmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCreditLmt.Location = New System.Drawing.Point(191, 110)
        Me.CheckBoxCreditLmt.Name = "CheckBoxCreditLmt"
        Me.CheckBoxCreditLmt.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxCreditLmt.TabIndex = 33
        Me.CheckBoxCreditLmt.UseVisualStyleBackColor = True
        '
        'btnAddRef
        '
        Me.btnAddRef.Location = New System.Drawing.Point(60, 133)
        Me.btnAddRef.Name = "btnAddRef"
        Me.btnAddRef.Size = New System.Drawing.Size(210, 29)
        Me.btnAddRef.TabIndex = 20
        Me.btnAddRef.Text = "Add Opening Invoice Reference"
        Me.btnAddRef.UseVisualStyleBackColor = True
        '
        'DtpOpenDate
        '
        Me.DtpOpenDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpOpenDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpOpenDate.Location = New System.Drawing.Point(245, 28)
        Me.DtpOpenDate.Name = "DtpOpenDate"
        Me.DtpOpenDate.Size = New System.Drawing.Size(89, 21)
        Me.DtpOpenDate.TabIndex = 32
        Me.DtpOpenDate.Visible = False
        '
        'TextBoxexceedamount
        '
        Me.TextBoxexceedamount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxexceedamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxexceedamount.Location = New System.Drawing.Point(90, 80)
        Me.TextBoxexceedamount.MaxLength = 3
        Me.TextBoxexceedamount.Name = "TextBoxexceedamount"
        Me.TextBoxexceedamount.Size = New System.Drawing.Size(94, 21)
        Me.TextBoxexceedamount.TabIndex = 18
        Me.TextBoxexceedamount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Credit Days"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(5, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(69, 15)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Credit Limit"
        '
        'TextBoxCreditLimit
        '
        Me.TextBoxCreditLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCreditLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCreditLimit.Location = New System.Drawing.Point(90, 106)
        Me.TextBoxCreditLimit.MaxLength = 50
        Me.TextBoxCreditLimit.Name = "TextBoxCreditLimit"
        Me.TextBoxCreditLimit.Size = New System.Drawing.Size(95, 21)
        Me.TextBoxCreditLimit.TabIndex = 19
        Me.TextBoxCreditLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(5, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 15)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Opening Bal"
        '
        'txtOpeningBal
        '
        Me.txtOpeningBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOpeningBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOpeningBal.Location = New System.Drawing.Point(90, 28)
        Me.txtOpeningBal.MaxLength = 50
        Me.txtOpeningBal.Name = "txtOpeningBal"
        Me.txtOpeningBal.Size = New System.Drawing.Size(94, 21)
        Me.txtOpeningBal.TabIndex = 16
        Me.txtOpeningBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbOpenBalType
        '
        Me.CmbOpenBalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOpenBalType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbOpenBalType.FormattingEnabled = True
        Me.CmbOpenBalType.IntegralHeight = False
        Me.CmbOpenBalType.ItemHeight = 15
        Me.CmbOpenBalType.Items.AddRange(New Object() {"Dr", "Cr"})
        Me.CmbOpenBalType.Location = New System.Drawing.Point(191, 27)
        Me.CmbOpenBalType.Name = "CmbOpenBalType"
        Me.CmbOpenBalType.Size = New System.Drawing.Size(48, 23)
        Me.CmbOpenBalType.TabIndex = 17
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(118, 199)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(208, 23)
        Me.CmbCity.TabIndex = 9
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(438, 171)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(230, 23)
        Me.CmbState.TabIndex = 8
        '
        'CmbCountry
        '
        Me.CmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCountry.FormattingEnabled = True
        Me.CmbCountry.Location = New System.Drawing.Point(118, 171)
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(208, 23)
        Me.CmbCountry.TabIndex = 7
        '
        'LbVAt
        '
        Me.LbVAt.AutoSize = True
        Me.LbVAt.BackColor = System.Drawing.Color.Transparent
        Me.LbVAt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbVAt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LbVAt.Location = New System.Drawing.Point(332, 176)
        Me.LbVAt.Name = "LbVAt"
        Me.LbVAt.Size = New System.Drawing.Size(35, 15)
        Me.LbVAt.TabIndex = 0
        Me.LbVAt.Text = "State"
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.AutoSize = True
        Me.CheckBoxActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxActive.Location = New System.Drawing.Point(533, 9)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(57, 19)
        Me.CheckBoxActive.TabIndex = 27
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.UseVisualStyleBackColor = True
        '
        'ChkBxWalkin
        '
        Me.ChkBxWalkin.AutoSize = True
        Me.ChkBxWalkin.Location = New System.Drawing.Point(469, 9)
        Me.ChkBxWalkin.Name = "ChkBxWalkin"
        Me.ChkBxWalkin.Size = New System.Drawing.Size(66, 19)
        Me.ChkBxWalkin.TabIndex = 26
        Me.ChkBxWalkin.Text = "Walk in"
        Me.ChkBxWalkin.UseVisualStyleBackColor = True
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCompany.Enabled = False
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(118, 7)
        Me.TextBoxCompany.MaxLength = 30
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(348, 21)
        Me.TextBoxCompany.TabIndex = 0
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.BackColor = System.Drawing.Color.Transparent
        Me.LabelCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelCompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCompany.Location = New System.Drawing.Point(6, 10)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(59, 15)
        Me.LabelCompany.TabIndex = 0
        Me.LabelCompany.Text = "Company"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCode.Location = New System.Drawing.Point(471, 34)
        Me.TextBoxCode.MaxLength = 50
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(77, 21)
        Me.TextBoxCode.TabIndex = 0
        Me.TextBoxCode.TabStop = False
        '
        'TextboxName
        '
        Me.TextboxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxName.Location = New System.Drawing.Point(118, 34)
        Me.TextboxName.MaxLength = 100
        Me.TextboxName.Name = "TextboxName"
        Me.TextboxName.Size = New System.Drawing.Size(348, 21)
        Me.TextboxName.TabIndex = 1
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelName.Location = New System.Drawing.Point(6, 36)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(79, 15)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Name / Code"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(83, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(365, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(12, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "*"
        '
        'txtUnderGrp
        '
        Me.txtUnderGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnderGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnderGrp.Location = New System.Drawing.Point(118, 61)
        Me.txtUnderGrp.MaxLength = 50
        Me.txtUnderGrp.Name = "txtUnderGrp"
        Me.txtUnderGrp.Size = New System.Drawing.Size(348, 21)
        Me.txtUnderGrp.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(6, 63)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Under Group"
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode.Enabled = False
        Me.txtStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateCode.Location = New System.Drawing.Point(401, 172)
        Me.txtStateCode.MaxLength = 5
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.ReadOnly = True
        Me.txtStateCode.Size = New System.Drawing.Size(35, 21)
        Me.txtStateCode.TabIndex = 0
        '
        'txtCRMId
        '
        Me.txtCRMId.BackColor = System.Drawing.SystemColors.Info
        Me.txtCRMId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCRMId.Enabled = False
        Me.txtCRMId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRMId.Location = New System.Drawing.Point(653, 6)
        Me.txtCRMId.MaxLength = 5
        Me.txtCRMId.Name = "txtCRMId"
        Me.txtCRMId.ReadOnly = True
        Me.txtCRMId.Size = New System.Drawing.Size(28, 21)
        Me.txtCRMId.TabIndex = 0
        Me.txtCRMId.Visible = False
        '
        'txtUUGrp
        '
        Me.txtUUGrp.BackColor = System.Drawing.SystemColors.Info
        Me.txtUUGrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUUGrp.Enabled = False
        Me.txtUUGrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUUGrp.Location = New System.Drawing.Point(471, 61)
        Me.txtUUGrp.MaxLength = 5
        Me.txtUUGrp.Name = "txtUUGrp"
        Me.txtUUGrp.ReadOnly = True
        Me.txtUUGrp.Size = New System.Drawing.Size(198, 21)
        Me.txtUUGrp.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(82, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "*"
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.IntegralHeight = False
        Me.ComboBoxType.ItemHeight = 15
        Me.ComboBoxType.Items.AddRange(New Object() {"Select", "Corporate", "Retailer", "Dealer", "Distributor", "OEM", "End User"})
        Me.ComboBoxType.Location = New System.Drawing.Point(515, 88)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(154, 23)
        Me.ComboBoxType.TabIndex = 4
        Me.ComboBoxType.Visible = False
        '
        'TextBoxPurchaseEmail
        '
        Me.TextBoxPurchaseEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPurchaseEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPurchaseEmail.Location = New System.Drawing.Point(118, 303)
        Me.TextBoxPurchaseEmail.MaxLength = 50
        Me.TextBoxPurchaseEmail.Name = "TextBoxPurchaseEmail"
        Me.TextBoxPurchaseEmail.Size = New System.Drawing.Size(209, 21)
        Me.TextBoxPurchaseEmail.TabIndex = 15
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(62, 115)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 15)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "*"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 306)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Purchase EmailId"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(51, 172)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 15)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "*"
        '
        'TextBoxAccountsEmail
        '
        Me.TextBoxAccountsEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAccountsEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAccountsEmail.Location = New System.Drawing.Point(118, 278)
        Me.TextBoxAccountsEmail.MaxLength = 50
        Me.TextBoxAccountsEmail.Name = "TextBoxAccountsEmail"
        Me.TextBoxAccountsEmail.Size = New System.Drawing.Size(208, 21)
        Me.TextBoxAccountsEmail.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 281)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Accounts EmailId"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(497, 89)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(12, 15)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "*"
        '
        'lblContactPerson
        '
        Me.lblContactPerson.AutoSize = True
        Me.lblContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.lblContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContactPerson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblContactPerson.Location = New System.Drawing.Point(6, 91)
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Size = New System.Drawing.Size(90, 15)
        Me.lblContactPerson.TabIndex = 0
        Me.lblContactPerson.Text = "Contact Person"
        '
        'LabelType
        '
        Me.LabelType.AutoSize = True
        Me.LabelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelType.Location = New System.Drawing.Point(468, 91)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(33, 15)
        Me.LabelType.TabIndex = 0
        Me.LabelType.Text = "Type"
        Me.LabelType.Visible = False
        '
        'txtEmailId
        '
        Me.txtEmailId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailId.Location = New System.Drawing.Point(118, 252)
        Me.txtEmailId.MaxLength = 50
        Me.txtEmailId.Name = "txtEmailId"
        Me.txtEmailId.Size = New System.Drawing.Size(208, 21)
        Me.txtEmailId.TabIndex = 12
        '
        'txtAreaCode
        '
        Me.txtAreaCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaCode.Location = New System.Drawing.Point(401, 229)
        Me.txtAreaCode.MaxLength = 50
        Me.txtAreaCode.Name = "txtAreaCode"
        Me.txtAreaCode.Size = New System.Drawing.Size(267, 21)
        Me.txtAreaCode.TabIndex = 11
        '
        'LabelAreaCode
        '
        Me.LabelAreaCode.AutoSize = True
        Me.LabelAreaCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAreaCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAreaCode.Location = New System.Drawing.Point(332, 232)
        Me.LabelAreaCode.Name = "LabelAreaCode"
        Me.LabelAreaCode.Size = New System.Drawing.Size(64, 15)
        Me.LabelAreaCode.TabIndex = 0
        Me.LabelAreaCode.Text = "Mobile No"
        '
        'TextBoxAddress1
        '
        Me.TextBoxAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress1.Location = New System.Drawing.Point(118, 117)
        Me.TextBoxAddress1.MaxLength = 100
        Me.TextBoxAddress1.Name = "TextBoxAddress1"
        Me.TextBoxAddress1.Size = New System.Drawing.Size(550, 21)
        Me.TextBoxAddress1.TabIndex = 5
        '
        'TextBoxFax
        '
        Me.TextBoxFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxFax.Location = New System.Drawing.Point(401, 256)
        Me.TextBoxFax.MaxLength = 20
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(268, 21)
        Me.TextBoxFax.TabIndex = 13
        '
        'LabelFax
        '
        Me.LabelFax.AutoSize = True
        Me.LabelFax.BackColor = System.Drawing.Color.Transparent
        Me.LabelFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelFax.Location = New System.Drawing.Point(333, 258)
        Me.LabelFax.Name = "LabelFax"
        Me.LabelFax.Size = New System.Drawing.Size(27, 15)
        Me.LabelFax.TabIndex = 0
        Me.LabelFax.Text = "Fax"
        '
        'LabelAddress1
        '
        Me.LabelAddress1.AutoSize = True
        Me.LabelAddress1.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress1.Location = New System.Drawing.Point(6, 120)
        Me.LabelAddress1.Name = "LabelAddress1"
        Me.LabelAddress1.Size = New System.Drawing.Size(61, 15)
        Me.LabelAddress1.TabIndex = 0
        Me.LabelAddress1.Text = "Address 1"
        '
        'LabelAddress2
        '
        Me.LabelAddress2.AutoSize = True
        Me.LabelAddress2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress2.Location = New System.Drawing.Point(6, 146)
        Me.LabelAddress2.Name = "LabelAddress2"
        Me.LabelAddress2.Size = New System.Drawing.Size(61, 15)
        Me.LabelAddress2.TabIndex = 0
        Me.LabelAddress2.Text = "Address 2"
        '
        'TextBoxAddress2
        '
        Me.TextBoxAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress2.Location = New System.Drawing.Point(118, 144)
        Me.TextBoxAddress2.MaxLength = 100
        Me.TextBoxAddress2.Name = "TextBoxAddress2"
        Me.TextBoxAddress2.Size = New System.Drawing.Size(550, 21)
        Me.TextBoxAddress2.TabIndex = 6
        '
        'LabelCountry
        '
        Me.LabelCountry.AutoSize = True
        Me.LabelCountry.BackColor = System.Drawing.Color.Transparent
        Me.LabelCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCountry.Location = New System.Drawing.Point(6, 174)
        Me.LabelCountry.Name = "LabelCountry"
        Me.LabelCountry.Size = New System.Drawing.Size(48, 15)
        Me.LabelCountry.TabIndex = 0
        Me.LabelCountry.Text = "Country"
        '
        'LabelCity
        '
        Me.LabelCity.AutoSize = True
        Me.LabelCity.BackColor = System.Drawing.Color.Transparent
        Me.LabelCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCity.Location = New System.Drawing.Point(6, 203)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(26, 15)
        Me.LabelCity.TabIndex = 0
        Me.LabelCity.Text = "City"
        '
        'txtPinCode
        '
        Me.txtPinCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPinCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPinCode.Location = New System.Drawing.Point(401, 201)
        Me.txtPinCode.MaxLength = 20
        Me.txtPinCode.Name = "txtPinCode"
        Me.txtPinCode.Size = New System.Drawing.Size(100, 21)
        Me.txtPinCode.TabIndex = 9
        '
        'LabelZipcode
        '
        Me.LabelZipcode.AutoSize = True
        Me.LabelZipcode.BackColor = System.Drawing.Color.Transparent
        Me.LabelZipcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZipcode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelZipcode.Location = New System.Drawing.Point(330, 205)
        Me.LabelZipcode.Name = "LabelZipcode"
        Me.LabelZipcode.Size = New System.Drawing.Size(57, 15)
        Me.LabelZipcode.TabIndex = 0
        Me.LabelZipcode.Text = "Pin Code"
        '
        'txtPhone
        '
        Me.txtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(118, 226)
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(208, 21)
        Me.txtPhone.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(6, 255)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Email Id"
        '
        'LabelPhone
        '
        Me.LabelPhone.AutoSize = True
        Me.LabelPhone.BackColor = System.Drawing.Color.Transparent
        Me.LabelPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPhone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPhone.Location = New System.Drawing.Point(6, 229)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(43, 15)
        Me.LabelPhone.TabIndex = 0
        Me.LabelPhone.Text = "Phone"
        '
        'Chckhldmail
        '
        Me.Chckhldmail.AutoSize = True
        Me.Chckhldmail.Location = New System.Drawing.Point(432, 279)
        Me.Chckhldmail.Name = "Chckhldmail"
        Me.Chckhldmail.Size = New System.Drawing.Size(202, 19)
        Me.Chckhldmail.TabIndex = 45
        Me.Chckhldmail.Text = "Hold Outstanding Auto Alert Mail"
        Me.Chckhldmail.UseVisualStyleBackColor = True
        '
        'TextBoxPEPwd
        '
        Me.TextBoxPEPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPEPwd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPEPwd.Location = New System.Drawing.Point(159, 330)
        Me.TextBoxPEPwd.MaxLength = 50
        Me.TextBoxPEPwd.Name = "TextBoxPEPwd"
        Me.TextBoxPEPwd.Size = New System.Drawing.Size(168, 21)
        Me.TextBoxPEPwd.TabIndex = 17
        Me.TextBoxPEPwd.UseSystemPasswordChar = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(6, 332)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(151, 15)
        Me.Label37.TabIndex = 16
        Me.Label37.Text = "Purchase Email Password"
        '
        'ComboBoxCustomerHo_id
        '
        Me.ComboBoxCustomerHo_id.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCustomerHo_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBoxCustomerHo_id.FormattingEnabled = True
        Me.ComboBoxCustomerHo_id.IntegralHeight = False
        Me.ComboBoxCustomerHo_id.ItemHeight = 15
        Me.ComboBoxCustomerHo_id.Location = New System.Drawing.Point(427, 395)
        Me.ComboBoxCustomerHo_id.Name = "ComboBoxCustomerHo_id"
        Me.ComboBoxCustomerHo_id.Size = New System.Drawing.Size(213, 23)
        Me.ComboBoxCustomerHo_id.TabIndex = 30
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(359, 401)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 13)
        Me.Label36.TabIndex = 29
        Me.Label36.Text = "Head Office"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.PnlGSTDtls)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(697, 532)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "GST & Bank Details"
        '
        'PnlGSTDtls
        '
        Me.PnlGSTDtls.Controls.Add(Me.GroupBox1)
        Me.PnlGSTDtls.Controls.Add(Me.GrpBank)
        Me.PnlGSTDtls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlGSTDtls.Location = New System.Drawing.Point(3, 3)
        Me.PnlGSTDtls.Name = "PnlGSTDtls"
        Me.PnlGSTDtls.Size = New System.Drawing.Size(691, 526)
        Me.PnlGSTDtls.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ChckboxIgstApplicable)
        Me.GroupBox1.Controls.Add(Me.BtnValidate)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtGSTNo)
        Me.GroupBox1.Controls.Add(Me.LabelTinno)
        Me.GroupBox1.Controls.Add(Me.CmbRegType)
        Me.GroupBox1.Controls.Add(Me.TextBoxTINNO)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPanNo)
        Me.GroupBox1.Controls.Add(Me.DTPRegDate)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 160)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GST Details"
        '
        'ChckboxIgstApplicable
        '
        Me.ChckboxIgstApplicable.AutoSize = True
        Me.ChckboxIgstApplicable.Location = New System.Drawing.Point(447, 15)
        Me.ChckboxIgstApplicable.Name = "ChckboxIgstApplicable"
        Me.ChckboxIgstApplicable.Size = New System.Drawing.Size(127, 19)
        Me.ChckboxIgstApplicable.TabIndex = 105
        Me.ChckboxIgstApplicable.Text = "IGST APPLICABLE"
        Me.ChckboxIgstApplicable.UseVisualStyleBackColor = True
        '
        'BtnValidate
        '
        Me.BtnValidate.BackgroundImage = My.Resources.Resources.tick_S1
        Me.BtnValidate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnValidate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnValidate.Location = New System.Drawing.Point(392, 72)
        Me.BtnValidate.Name = "BtnValidate"
        Me.BtnValidate.Size = New System.Drawing.Size(24, 23)
        Me.BtnValidate.TabIndex = 104
        Me.ToolTip2.SetToolTip(Me.BtnValidate, "Click here to Validate GSTIN")
        Me.BtnValidate.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(155, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(12, 15)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(91, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "GSTIN/UIN"
        '
        'txtGSTNo
        '
        Me.txtGSTNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGSTNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGSTNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTNo.Location = New System.Drawing.Point(196, 73)
        Me.txtGSTNo.MaxLength = 15
        Me.txtGSTNo.Name = "txtGSTNo"
        Me.txtGSTNo.Size = New System.Drawing.Size(196, 21)
        Me.txtGSTNo.TabIndex = 32
        '
        'LabelTinno
        '
        Me.LabelTinno.AutoSize = True
        Me.LabelTinno.BackColor = System.Drawing.Color.Transparent
        Me.LabelTinno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTinno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTinno.Location = New System.Drawing.Point(91, 129)
        Me.LabelTinno.Name = "LabelTinno"
        Me.LabelTinno.Size = New System.Drawing.Size(42, 15)
        Me.LabelTinno.TabIndex = 0
        Me.LabelTinno.Text = "DL No"
        '
        'CmbRegType
        '
        Me.CmbRegType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRegType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbRegType.FormattingEnabled = True
        Me.CmbRegType.IntegralHeight = False
        Me.CmbRegType.ItemHeight = 15
        Me.CmbRegType.Items.AddRange(New Object() {"Registered", "Unregistered", "SEZ", "Composition"})
        Me.CmbRegType.Location = New System.Drawing.Point(196, 15)
        Me.CmbRegType.Name = "CmbRegType"
        Me.CmbRegType.Size = New System.Drawing.Size(220, 23)
        Me.CmbRegType.TabIndex = 30
        '
        'TextBoxTINNO
        '
        Me.TextBoxTINNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTINNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTINNO.Location = New System.Drawing.Point(196, 127)
        Me.TextBoxTINNO.MaxLength = 50
        Me.TextBoxTINNO.Name = "TextBoxTINNO"
        Me.TextBoxTINNO.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxTINNO.TabIndex = 34
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(91, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Registration Type"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(91, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "PAN No"
        '
        'txtPanNo
        '
        Me.txtPanNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPanNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPanNo.Location = New System.Drawing.Point(196, 101)
        Me.txtPanNo.MaxLength = 20
        Me.txtPanNo.Name = "txtPanNo"
        Me.txtPanNo.Size = New System.Drawing.Size(220, 21)
        Me.txtPanNo.TabIndex = 33
        '
        'DTPRegDate
        '
        Me.DTPRegDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPRegDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPRegDate.Location = New System.Drawing.Point(197, 45)
        Me.DTPRegDate.Name = "DTPRegDate"
        Me.DTPRegDate.Size = New System.Drawing.Size(140, 21)
        Me.DTPRegDate.TabIndex = 31
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(91, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Registration Date"
        '
        'GrpBank
        '
        Me.GrpBank.Controls.Add(Me.TextBoxGPAYNO)
        Me.GrpBank.Controls.Add(Me.Label33)
        Me.GrpBank.Controls.Add(Me.TextBoxBank)
        Me.GrpBank.Controls.Add(Me.Labelbank)
        Me.GrpBank.Controls.Add(Me.txtSwiftCode)
        Me.GrpBank.Controls.Add(Me.label15)
        Me.GrpBank.Controls.Add(Me.txtMICR)
        Me.GrpBank.Controls.Add(Me.label14)
        Me.GrpBank.Controls.Add(Me.txtIFSC)
        Me.GrpBank.Controls.Add(Me.label13)
        Me.GrpBank.Controls.Add(Me.txtBranch)
        Me.GrpBank.Controls.Add(Me.label12)
        Me.GrpBank.Controls.Add(Me.txtAccNo)
        Me.GrpBank.Controls.Add(Me.label11)
        Me.GrpBank.Controls.Add(Me.Label18)
        Me.GrpBank.Controls.Add(Me.DTPExpiryDate)
        Me.GrpBank.Controls.Add(Me.txtSTNo)
        Me.GrpBank.Controls.Add(Me.Label9)
        Me.GrpBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpBank.ForeColor = System.Drawing.Color.Black
        Me.GrpBank.Location = New System.Drawing.Point(8, 175)
        Me.GrpBank.Name = "GrpBank"
        Me.GrpBank.Size = New System.Drawing.Size(637, 189)
        Me.GrpBank.TabIndex = 35
        Me.GrpBank.TabStop = False
        Me.GrpBank.Text = "Bank Details"
        '
        'TextBoxGPAYNO
        '
        Me.TextBoxGPAYNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxGPAYNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxGPAYNO.Location = New System.Drawing.Point(196, 123)
        Me.TextBoxGPAYNO.MaxLength = 50
        Me.TextBoxGPAYNO.Name = "TextBoxGPAYNO"
        Me.TextBoxGPAYNO.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxGPAYNO.TabIndex = 42
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(91, 125)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(55, 15)
        Me.Label33.TabIndex = 41
        Me.Label33.Text = "GPay No"
        '
        'TextBoxBank
        '
        Me.TextBoxBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBank.Location = New System.Drawing.Point(196, 18)
        Me.TextBoxBank.MaxLength = 50
        Me.TextBoxBank.Name = "TextBoxBank"
        Me.TextBoxBank.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxBank.TabIndex = 35
        '
        'Labelbank
        '
        Me.Labelbank.AutoSize = True
        Me.Labelbank.BackColor = System.Drawing.Color.Transparent
        Me.Labelbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelbank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelbank.Location = New System.Drawing.Point(91, 20)
        Me.Labelbank.Name = "Labelbank"
        Me.Labelbank.Size = New System.Drawing.Size(35, 15)
        Me.Labelbank.TabIndex = 0
        Me.Labelbank.Text = "Bank"
        '
        'txtSwiftCode
        '
        Me.txtSwiftCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSwiftCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSwiftCode.Location = New System.Drawing.Point(196, 150)
        Me.txtSwiftCode.MaxLength = 50
        Me.txtSwiftCode.Name = "txtSwiftCode"
        Me.txtSwiftCode.Size = New System.Drawing.Size(220, 21)
        Me.txtSwiftCode.TabIndex = 40
        Me.txtSwiftCode.Visible = False
        '
        'label15
        '
        Me.label15.AutoSize = True
        Me.label15.BackColor = System.Drawing.Color.Transparent
        Me.label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label15.Location = New System.Drawing.Point(91, 152)
        Me.label15.Name = "label15"
        Me.label15.Size = New System.Drawing.Size(65, 15)
        Me.label15.TabIndex = 0
        Me.label15.Text = "Swift Code"
        Me.label15.Visible = False
        '
        'txtMICR
        '
        Me.txtMICR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMICR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMICR.Location = New System.Drawing.Point(196, 168)
        Me.txtMICR.MaxLength = 50
        Me.txtMICR.Name = "txtMICR"
        Me.txtMICR.Size = New System.Drawing.Size(220, 21)
        Me.txtMICR.TabIndex = 39
        Me.txtMICR.Visible = False
        '
        'label14
        '
        Me.label14.AutoSize = True
        Me.label14.BackColor = System.Drawing.Color.Transparent
        Me.label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label14.Location = New System.Drawing.Point(93, 171)
        Me.label14.Name = "label14"
        Me.label14.Size = New System.Drawing.Size(70, 15)
        Me.label14.TabIndex = 0
        Me.label14.Text = "MICR Code"
        Me.label14.Visible = False
        '
        'txtIFSC
        '
        Me.txtIFSC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIFSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIFSC.Location = New System.Drawing.Point(196, 97)
        Me.txtIFSC.MaxLength = 50
        Me.txtIFSC.Name = "txtIFSC"
        Me.txtIFSC.Size = New System.Drawing.Size(220, 21)
        Me.txtIFSC.TabIndex = 38
        '
        'label13
        '
        Me.label13.AutoSize = True
        Me.label13.BackColor = System.Drawing.Color.Transparent
        Me.label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label13.Location = New System.Drawing.Point(91, 99)
        Me.label13.Name = "label13"
        Me.label13.Size = New System.Drawing.Size(57, 15)
        Me.label13.TabIndex = 0
        Me.label13.Text = "IFS Code"
        '
        'txtBranch
        '
        Me.txtBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranch.Location = New System.Drawing.Point(196, 45)
        Me.txtBranch.MaxLength = 50
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(220, 21)
        Me.txtBranch.TabIndex = 36
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.BackColor = System.Drawing.Color.Transparent
        Me.label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label12.Location = New System.Drawing.Point(91, 47)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(46, 15)
        Me.label12.TabIndex = 0
        Me.label12.Text = "Branch"
        '
        'txtAccNo
        '
        Me.txtAccNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAccNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccNo.Location = New System.Drawing.Point(196, 71)
        Me.txtAccNo.MaxLength = 50
        Me.txtAccNo.Name = "txtAccNo"
        Me.txtAccNo.Size = New System.Drawing.Size(220, 21)
        Me.txtAccNo.TabIndex = 37
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.BackColor = System.Drawing.Color.Transparent
        Me.label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label11.Location = New System.Drawing.Point(91, 73)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(69, 15)
        Me.label11.TabIndex = 0
        Me.label11.Text = "Account No"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(473, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "License Expiry Date"
        Me.Label18.Visible = False
        '
        'DTPExpiryDate
        '
        Me.DTPExpiryDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPExpiryDate.Location = New System.Drawing.Point(476, 68)
        Me.DTPExpiryDate.Name = "DTPExpiryDate"
        Me.DTPExpiryDate.Size = New System.Drawing.Size(89, 21)
        Me.DTPExpiryDate.TabIndex = 22
        Me.DTPExpiryDate.Visible = False
        '
        'txtSTNo
        '
        Me.txtSTNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSTNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTNo.Location = New System.Drawing.Point(456, 126)
        Me.txtSTNo.MaxLength = 20
        Me.txtSTNo.Name = "txtSTNo"
        Me.txtSTNo.Size = New System.Drawing.Size(139, 21)
        Me.txtSTNo.TabIndex = 16
        Me.txtSTNo.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(495, 103)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Main License No"
        Me.Label9.Visible = False
        '
        'cmbprefix
        '
        Me.cmbprefix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbprefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbprefix.FormattingEnabled = True
        Me.cmbprefix.IntegralHeight = False
        Me.cmbprefix.ItemHeight = 15
        Me.cmbprefix.Items.AddRange(New Object() {"Mr.", "Ms."})
        Me.cmbprefix.Location = New System.Drawing.Point(270, 7)
        Me.cmbprefix.Name = "cmbprefix"
        Me.cmbprefix.Size = New System.Drawing.Size(28, 23)
        Me.cmbprefix.TabIndex = 4
        Me.cmbprefix.Visible = False
        '
        'CheckBoxCompany
        '
        Me.CheckBoxCompany.AutoSize = True
        Me.CheckBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCompany.Location = New System.Drawing.Point(2, 7)
        Me.CheckBoxCompany.Name = "CheckBoxCompany"
        Me.CheckBoxCompany.Size = New System.Drawing.Size(115, 19)
        Me.CheckBoxCompany.TabIndex = 0
        Me.CheckBoxCompany.Text = "For All Company"
        Me.CheckBoxCompany.UseVisualStyleBackColor = True
        Me.CheckBoxCompany.Visible = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.CheckBoxCompany)
        Me.panelFooter.Controls.Add(Me.cmbprefix)
        Me.panelFooter.Location = New System.Drawing.Point(1, 619)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(712, 36)
        Me.panelFooter.TabIndex = 0
        '
        'FormCustomerMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(717, 656)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(800, 800)
        Me.Name = "FormCustomerMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger Master"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.TabCustomer.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PnlBasic.ResumeLayout(False)
        Me.PnlBasic.PerformLayout()
        Me.pnlRef.ResumeLayout(False)
        Me.pnlRef.PerformLayout()
        CType(Me.btnSubclose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrpSalesAccTax.ResumeLayout(False)
        Me.GrpSalesAccTax.PerformLayout()
        Me.GrpTaxDtls.ResumeLayout(False)
        Me.GrpTaxDtls.PerformLayout()
        Me.GrpOpenBal.ResumeLayout(False)
        Me.GrpOpenBal.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.PnlGSTDtls.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrpBank.ResumeLayout(False)
        Me.GrpBank.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
