Namespace ELMEVEX
Partial Class FormQuotation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormQuotation))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.BtnBackward = New System.Windows.Forms.Button()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.BtnForward = New System.Windows.Forms.Button()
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
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.ChckboxIgstapplicable = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.CheckBoxwithrate = New System.Windows.Forms.CheckBox()
        Me.GroupBoxMailFormat = New System.Windows.Forms.GroupBox()
        Me.chkmailformatwithvat = New System.Windows.Forms.CheckBox()
        Me.ChkMailFormat = New System.Windows.Forms.CheckBox()
        Me.chkmailformatwithrate = New System.Windows.Forms.CheckBox()
        Me.CheckBoxWithVat = New System.Windows.Forms.CheckBox()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.txtBillDisc = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbRoundOff = New System.Windows.Forms.ComboBox()
        Me.txtRoundOff = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.TxtOtherChargeAct = New System.Windows.Forms.TextBox()
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox()
        Me.TabBill = New System.Windows.Forms.TabControl()
        Me.Tabpg1 = New System.Windows.Forms.TabPage()
        Me.PnlGridDetails = New System.Windows.Forms.Panel()
        Me.LblMessage = New System.Windows.Forms.Label()
        Me.PanelImage = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxlogo = New System.Windows.Forms.PictureBox()
        Me.Lbproductname = New System.Windows.Forms.Label()
        Me.PnlPurchaseRate = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.label17 = New System.Windows.Forms.Label()
        Me.TabPg2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LabelPlus1 = New System.Windows.Forms.Label()
        Me.LabelEqual = New System.Windows.Forms.Label()
        Me.txtDutyAmt = New System.Windows.Forms.TextBox()
        Me.txtDiscAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelTotalAmount = New System.Windows.Forms.Label()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.LabelVATAmount = New System.Windows.Forms.Label()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.LabelNetAmount = New System.Windows.Forms.Label()
        Me.GroupBoxAddDelete = New System.Windows.Forms.GroupBox()
        Me.ButtonAddRow = New System.Windows.Forms.Button()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonDeleteRow = New System.Windows.Forms.Button()
        Me.GroupBoxTermsConditions = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBoxTax = New System.Windows.Forms.TextBox()
        Me.LabelDelivery = New System.Windows.Forms.Label()
        Me.TextBoxDelivery = New System.Windows.Forms.TextBox()
        Me.CheckPrdimg = New System.Windows.Forms.CheckBox()
        Me.GroupBoxHeader = New System.Windows.Forms.GroupBox()
        Me.Chkboxsearchall = New System.Windows.Forms.CheckBox()
        Me.lablewait = New System.Windows.Forms.Label()
        Me.CBFromQuotation = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtComContactNo = New System.Windows.Forms.TextBox()
        Me.txtComConPerson = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtcontactno = New System.Windows.Forms.TextBox()
        Me.txtcontactperson = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCRMno = New System.Windows.Forms.TextBox()
        Me.lblCRM = New System.Windows.Forms.Label()
        Me.TextBoxDepart = New System.Windows.Forms.TextBox()
        Me.TextBoxCusBranch = New System.Windows.Forms.TextBox()
        Me.GrpQuoType = New System.Windows.Forms.GroupBox()
        Me.RbtExport = New System.Windows.Forms.RadioButton()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.TextBoxPayment = New System.Windows.Forms.ComboBox()
        Me.PanelinvoiceRate = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.PanelInvoice4 = New System.Windows.Forms.Panel()
        Me.Labelinvoice41 = New System.Windows.Forms.Label()
        Me.Labelinvoice43 = New System.Windows.Forms.Label()
        Me.PanelInvoice3 = New System.Windows.Forms.Panel()
        Me.Labelinvoice31 = New System.Windows.Forms.Label()
        Me.Labelinvoice33 = New System.Windows.Forms.Label()
        Me.PanelInvoice2 = New System.Windows.Forms.Panel()
        Me.Labelinvoice21 = New System.Windows.Forms.Label()
        Me.Labelinvoice23 = New System.Windows.Forms.Label()
        Me.PanelInvoice1 = New System.Windows.Forms.Panel()
        Me.Labelinvoice13 = New System.Windows.Forms.Label()
        Me.Labelinvoice11 = New System.Windows.Forms.Label()
        Me.LabelPayment = New System.Windows.Forms.Label()
        Me.LblDepart = New System.Windows.Forms.Label()
        Me.LabelPreviousPriceDetails = New System.Windows.Forms.Label()
        Me.LblCusBranch = New System.Windows.Forms.Label()
        Me.LabelBank = New System.Windows.Forms.Label()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.TextBoxApproveBy = New System.Windows.Forms.TextBox()
        Me.LabelApproveBy = New System.Windows.Forms.Label()
        Me.DateTimePickerApproveDate = New System.Windows.Forms.DateTimePicker()
        Me.CheckBoxApporve = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelSalesMan = New System.Windows.Forms.Label()
        Me.LblCompSalesman = New System.Windows.Forms.Label()
        Me.TextBoxSalesMan = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.TextBoxCustomerName = New System.Windows.Forms.TextBox()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.LabelContactPerson = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LabelCustomerNameError = New System.Windows.Forms.Label()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.TextboxQuotationNo = New System.Windows.Forms.TextBox()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.LabelQuotationNo = New System.Windows.Forms.Label()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.TextBoxCustomerCode = New System.Windows.Forms.TextBox()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.DateTimePickerQuotationDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelRefNo = New System.Windows.Forms.Label()
        Me.TextBoxRefNo = New System.Windows.Forms.TextBox()
        Me.PanelSeparator = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.GrdPurDtls = New AxFPSpreadADO.AxfpSpread()
        Me.GridOtherCharges = New AxFPSpreadADO.AxfpSpread()
        Me.PanelHeader.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.GroupBoxMailFormat.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.TabBill.SuspendLayout()
        Me.Tabpg1.SuspendLayout()
        Me.PnlGridDetails.SuspendLayout()
        Me.PanelImage.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPurchaseRate.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPg2.SuspendLayout()
        Me.GroupBoxAddDelete.SuspendLayout()
        Me.GroupBoxTermsConditions.SuspendLayout()
        Me.GroupBoxHeader.SuspendLayout()
        Me.GrpQuoType.SuspendLayout()
        Me.PanelinvoiceRate.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInvoice4.SuspendLayout()
        Me.PanelInvoice3.SuspendLayout()
        Me.PanelInvoice2.SuspendLayout()
        Me.PanelInvoice1.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdPurDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.GroupBox2)
        Me.PanelHeader.Controls.Add(Me.BtnBackward)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.BtnForward)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1252, 45)
        Me.PanelHeader.TabIndex = 15
        Me.PanelHeader.TabStop = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Controls.Add(Me.Label58)
        Me.GroupBox2.Controls.Add(Me.Label44)
        Me.GroupBox2.Controls.Add(Me.Label55)
        Me.GroupBox2.Controls.Add(Me.Label56)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.Label50)
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label54)
        Me.GroupBox2.Controls.Add(Me.Label51)
        Me.GroupBox2.Controls.Add(Me.Label52)
        Me.GroupBox2.Controls.Add(Me.Label47)
        Me.GroupBox2.Controls.Add(Me.Label48)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.Label46)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Location = New System.Drawing.Point(401, -11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(684, 64)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label29.Location = New System.Drawing.Point(353, 34)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 13)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "ALT+B :"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Tomato
        Me.Label30.Location = New System.Drawing.Point(388, 34)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(55, 13)
        Me.Label30.TabIndex = 50
        Me.Label30.Text = "Backward"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label57.Location = New System.Drawing.Point(356, 16)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(38, 13)
        Me.Label57.TabIndex = 49
        Me.Label57.Text = "ALT+F :"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Tomato
        Me.Label58.Location = New System.Drawing.Point(392, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(47, 13)
        Me.Label58.TabIndex = 48
        Me.Label58.Text = "Forward"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Tomato
        Me.Label44.Location = New System.Drawing.Point(39, 17)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(31, 13)
        Me.Label44.TabIndex = 41
        Me.Label44.Text = "Save"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label55.Location = New System.Drawing.Point(536, 33)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 13)
        Me.Label55.TabIndex = 47
        Me.Label55.Text = "CTRL+RIGHT ->:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Tomato
        Me.Label56.Location = New System.Drawing.Point(608, 33)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(73, 13)
        Me.Label56.TabIndex = 46
        Me.Label56.Text = "Right Column"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label49.Location = New System.Drawing.Point(536, 17)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(69, 13)
        Me.Label49.TabIndex = 45
        Me.Label49.Text = "CTRL+LEFT <-:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Tomato
        Me.Label50.Location = New System.Drawing.Point(604, 17)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(66, 13)
        Me.Label50.TabIndex = 44
        Me.Label50.Text = "Left Column"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label53.Location = New System.Drawing.Point(441, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 13)
        Me.Label53.TabIndex = 40
        Me.Label53.Text = "INSERT:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Tomato
        Me.Label54.Location = New System.Drawing.Point(480, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 13)
        Me.Label54.TabIndex = 39
        Me.Label54.Text = "(+)Rows"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label51.Location = New System.Drawing.Point(440, 34)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 13)
        Me.Label51.TabIndex = 38
        Me.Label51.Text = "SHFT+DEL:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Tomato
        Me.Label52.Location = New System.Drawing.Point(492, 34)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(46, 13)
        Me.Label52.TabIndex = 37
        Me.Label52.Text = "(-)Rows"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label47.Location = New System.Drawing.Point(282, 34)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(37, 13)
        Me.Label47.TabIndex = 34
        Me.Label47.Text = "ALT+L :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Tomato
        Me.Label48.Location = New System.Drawing.Point(316, 34)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 13)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "Ledger"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label45.Location = New System.Drawing.Point(213, 33)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 13)
        Me.Label45.TabIndex = 32
        Me.Label45.Text = "ALT+W :"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Tomato
        Me.Label46.Location = New System.Drawing.Point(251, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(33, 13)
        Me.Label46.TabIndex = 31
        Me.Label46.Text = "Excel"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label31.Location = New System.Drawing.Point(281, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "ALT+D :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Tomato
        Me.Label32.Location = New System.Drawing.Point(318, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 13)
        Me.Label32.TabIndex = 29
        Me.Label32.Text = "Delete"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label33.Location = New System.Drawing.Point(213, 17)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "ALT+P :"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Tomato
        Me.Label34.Location = New System.Drawing.Point(251, 17)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(29, 13)
        Me.Label34.TabIndex = 27
        Me.Label34.Text = "Print"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label35.Location = New System.Drawing.Point(150, 33)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 22
        Me.Label35.Text = "ALT+N :"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Tomato
        Me.Label36.Location = New System.Drawing.Point(186, 33)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(28, 13)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "New"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label37.Location = New System.Drawing.Point(68, 34)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(39, 13)
        Me.Label37.TabIndex = 18
        Me.Label37.Text = "ALT+H :"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Tomato
        Me.Label38.Location = New System.Drawing.Point(107, 33)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(40, 13)
        Me.Label38.TabIndex = 17
        Me.Label38.Text = "Search"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label39.Location = New System.Drawing.Point(3, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(38, 13)
        Me.Label39.TabIndex = 16
        Me.Label39.Text = "ALT+E :"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Tomato
        Me.Label40.Location = New System.Drawing.Point(37, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 13)
        Me.Label40.TabIndex = 15
        Me.Label40.Text = "Edit"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label41.Location = New System.Drawing.Point(149, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, 13)
        Me.Label41.TabIndex = 14
        Me.Label41.Text = "ALT+X :"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Tomato
        Me.Label42.Location = New System.Drawing.Point(186, 17)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(28, 13)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "Exit"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label43.Location = New System.Drawing.Point(70, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(39, 13)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "ALT+C :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Tomato
        Me.Label59.Location = New System.Drawing.Point(107, 17)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(40, 13)
        Me.Label59.TabIndex = 11
        Me.Label59.Text = "Cancel"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label60.Location = New System.Drawing.Point(3, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(38, 13)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "ALT+S :"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnBackward
        '
        Me.BtnBackward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBackward.Location = New System.Drawing.Point(1175, 1)
        Me.BtnBackward.Name = "BtnBackward"
        Me.BtnBackward.Size = New System.Drawing.Size(32, 37)
        Me.BtnBackward.TabIndex = 46
        Me.BtnBackward.Text = "<"
        Me.BtnBackward.UseVisualStyleBackColor = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1076, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(96, 37)
        Me.LabelCaption.TabIndex = 45
        Me.LabelCaption.Text = "Quotation "
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnForward
        '
        Me.BtnForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnForward.Location = New System.Drawing.Point(1211, 1)
        Me.BtnForward.Name = "BtnForward"
        Me.BtnForward.Size = New System.Drawing.Size(30, 37)
        Me.BtnForward.TabIndex = 44
        Me.BtnForward.Text = ">"
        Me.BtnForward.UseVisualStyleBackColor = True
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1250, 42)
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
        Me.ToolBarButton8.ToolTipText = "Exit Current Working Form(Alt+X)"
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
        Me.ToolBarButton10.ToolTipText = "Print Preview(Alt+P)"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.ImageIndex = 9
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Tag = "Excel"
        Me.ToolBarButton11.Text = "Excel-&W"
        Me.ToolBarButton11.ToolTipText = "Excel"
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.ChckboxIgstapplicable)
        Me.panelFooter.Controls.Add(Me.Label22)
        Me.panelFooter.Controls.Add(Me.Label18)
        Me.panelFooter.Controls.Add(Me.Label27)
        Me.panelFooter.Controls.Add(Me.txtStateCode)
        Me.panelFooter.Controls.Add(Me.txtRegType)
        Me.panelFooter.Controls.Add(Me.CmbState)
        Me.panelFooter.Controls.Add(Me.CheckBoxwithrate)
        Me.panelFooter.Controls.Add(Me.GroupBoxMailFormat)
        Me.panelFooter.Controls.Add(Me.CheckBoxWithVat)
        Me.panelFooter.Location = New System.Drawing.Point(0, 543)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1251, 38)
        Me.panelFooter.TabIndex = 0
        '
        'ChckboxIgstapplicable
        '
        Me.ChckboxIgstapplicable.AutoSize = True
        Me.ChckboxIgstapplicable.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckboxIgstapplicable.Location = New System.Drawing.Point(1114, 1)
        Me.ChckboxIgstapplicable.Name = "ChckboxIgstapplicable"
        Me.ChckboxIgstapplicable.Size = New System.Drawing.Size(106, 17)
        Me.ChckboxIgstapplicable.TabIndex = 66
        Me.ChckboxIgstapplicable.Text = "IgstApplicable"
        Me.ChckboxIgstapplicable.UseVisualStyleBackColor = True
        Me.ChckboxIgstapplicable.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label22.Location = New System.Drawing.Point(708, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(398, 17)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "* Press F1 to view the  previous Purchase Details in Rate Column"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(6, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(522, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "* Press F1 to view the Product Image in Item Code  or  Product Description Column " &
    " "
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(938, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(120, 15)
        Me.Label27.TabIndex = 64
        Me.Label27.Text = "Place/Type of Supply"
        Me.Label27.Visible = False
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateCode.Location = New System.Drawing.Point(838, 8)
        Me.txtStateCode.MaxLength = 150
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.ReadOnly = True
        Me.txtStateCode.Size = New System.Drawing.Size(38, 14)
        Me.txtStateCode.TabIndex = 62
        Me.txtStateCode.Visible = False
        '
        'txtRegType
        '
        Me.txtRegType.BackColor = System.Drawing.SystemColors.Info
        Me.txtRegType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegType.Location = New System.Drawing.Point(1003, 8)
        Me.txtRegType.MaxLength = 150
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.ReadOnly = True
        Me.txtRegType.Size = New System.Drawing.Size(90, 14)
        Me.txtRegType.TabIndex = 61
        Me.txtRegType.Visible = False
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(862, 8)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(135, 21)
        Me.CmbState.TabIndex = 63
        Me.CmbState.Visible = False
        '
        'CheckBoxwithrate
        '
        Me.CheckBoxwithrate.AutoSize = True
        Me.CheckBoxwithrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxwithrate.Location = New System.Drawing.Point(737, 1)
        Me.CheckBoxwithrate.Name = "CheckBoxwithrate"
        Me.CheckBoxwithrate.Size = New System.Drawing.Size(95, 18)
        Me.CheckBoxwithrate.TabIndex = 21
        Me.CheckBoxwithrate.Text = "With Amount"
        Me.CheckBoxwithrate.UseVisualStyleBackColor = True
        Me.CheckBoxwithrate.Visible = False
        '
        'GroupBoxMailFormat
        '
        Me.GroupBoxMailFormat.Controls.Add(Me.chkmailformatwithvat)
        Me.GroupBoxMailFormat.Controls.Add(Me.ChkMailFormat)
        Me.GroupBoxMailFormat.Controls.Add(Me.chkmailformatwithrate)
        Me.GroupBoxMailFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMailFormat.Location = New System.Drawing.Point(555, 3)
        Me.GroupBoxMailFormat.Name = "GroupBoxMailFormat"
        Me.GroupBoxMailFormat.Size = New System.Drawing.Size(90, 37)
        Me.GroupBoxMailFormat.TabIndex = 19
        Me.GroupBoxMailFormat.TabStop = False
        Me.GroupBoxMailFormat.Text = "Mail Format"
        Me.GroupBoxMailFormat.Visible = False
        '
        'chkmailformatwithvat
        '
        Me.chkmailformatwithvat.AutoSize = True
        Me.chkmailformatwithvat.Location = New System.Drawing.Point(15, 42)
        Me.chkmailformatwithvat.Name = "chkmailformatwithvat"
        Me.chkmailformatwithvat.Size = New System.Drawing.Size(74, 17)
        Me.chkmailformatwithvat.TabIndex = 19
        Me.chkmailformatwithvat.Text = "With VAT"
        Me.chkmailformatwithvat.UseVisualStyleBackColor = True
        '
        'ChkMailFormat
        '
        Me.ChkMailFormat.AutoSize = True
        Me.ChkMailFormat.Location = New System.Drawing.Point(16, 23)
        Me.ChkMailFormat.Name = "ChkMailFormat"
        Me.ChkMailFormat.Size = New System.Drawing.Size(92, 17)
        Me.ChkMailFormat.TabIndex = 18
        Me.ChkMailFormat.Text = "Mail Format"
        Me.ChkMailFormat.UseVisualStyleBackColor = True
        '
        'chkmailformatwithrate
        '
        Me.chkmailformatwithrate.AutoSize = True
        Me.chkmailformatwithrate.Location = New System.Drawing.Point(106, 17)
        Me.chkmailformatwithrate.Name = "chkmailformatwithrate"
        Me.chkmailformatwithrate.Size = New System.Drawing.Size(95, 17)
        Me.chkmailformatwithrate.TabIndex = 3
        Me.chkmailformatwithrate.Text = "With Amount"
        Me.chkmailformatwithrate.UseVisualStyleBackColor = True
        '
        'CheckBoxWithVat
        '
        Me.CheckBoxWithVat.AutoSize = True
        Me.CheckBoxWithVat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithVat.Location = New System.Drawing.Point(657, 1)
        Me.CheckBoxWithVat.Name = "CheckBoxWithVat"
        Me.CheckBoxWithVat.Size = New System.Drawing.Size(74, 17)
        Me.CheckBoxWithVat.TabIndex = 1
        Me.CheckBoxWithVat.Text = "With VAT"
        Me.CheckBoxWithVat.UseVisualStyleBackColor = True
        Me.CheckBoxWithVat.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.CheckBoxRoundoff)
        Me.PanelBody.Controls.Add(Me.txtBillDisc)
        Me.PanelBody.Controls.Add(Me.Label25)
        Me.PanelBody.Controls.Add(Me.cmbRoundOff)
        Me.PanelBody.Controls.Add(Me.txtRoundOff)
        Me.PanelBody.Controls.Add(Me.Label16)
        Me.PanelBody.Controls.Add(Me.Label6)
        Me.PanelBody.Controls.Add(Me.Label5)
        Me.PanelBody.Controls.Add(Me.txtTotalQty)
        Me.PanelBody.Controls.Add(Me.TxtOtherChargeAct)
        Me.PanelBody.Controls.Add(Me.TxtOtherCharge)
        Me.PanelBody.Controls.Add(Me.TabBill)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.Label14)
        Me.PanelBody.Controls.Add(Me.Label12)
        Me.PanelBody.Controls.Add(Me.LabelPlus1)
        Me.PanelBody.Controls.Add(Me.LabelEqual)
        Me.PanelBody.Controls.Add(Me.txtDutyAmt)
        Me.PanelBody.Controls.Add(Me.txtDiscAmt)
        Me.PanelBody.Controls.Add(Me.TextBoxTotalAmount)
        Me.PanelBody.Controls.Add(Me.Label9)
        Me.PanelBody.Controls.Add(Me.Label7)
        Me.PanelBody.Controls.Add(Me.LabelTotalAmount)
        Me.PanelBody.Controls.Add(Me.txtIGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label13)
        Me.PanelBody.Controls.Add(Me.txtSGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label10)
        Me.PanelBody.Controls.Add(Me.txtCGSTAmt)
        Me.PanelBody.Controls.Add(Me.LabelVATAmount)
        Me.PanelBody.Controls.Add(Me.TextBoxNetAmount)
        Me.PanelBody.Controls.Add(Me.LabelNetAmount)
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDelete)
        Me.PanelBody.Controls.Add(Me.GroupBoxTermsConditions)
        Me.PanelBody.Controls.Add(Me.GroupBoxHeader)
        Me.PanelBody.Controls.Add(Me.PanelSeparator)
        Me.PanelBody.Controls.Add(Me.Label11)
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Location = New System.Drawing.Point(0, 47)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1251, 498)
        Me.PanelBody.TabIndex = 0
        '
        'CheckBoxRoundoff
        '
        Me.CheckBoxRoundoff.AutoSize = True
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(991, 416)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxRoundoff.TabIndex = 39
        Me.CheckBoxRoundoff.UseVisualStyleBackColor = True
        '
        'txtBillDisc
        '
        Me.txtBillDisc.BackColor = System.Drawing.SystemColors.Info
        Me.txtBillDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBillDisc.Enabled = False
        Me.txtBillDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillDisc.Location = New System.Drawing.Point(292, 430)
        Me.txtBillDisc.MaxLength = 50
        Me.txtBillDisc.Name = "txtBillDisc"
        Me.txtBillDisc.Size = New System.Drawing.Size(110, 21)
        Me.txtBillDisc.TabIndex = 77
        Me.txtBillDisc.TabStop = False
        Me.txtBillDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(296, 412)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 15)
        Me.Label25.TabIndex = 78
        Me.Label25.Text = "BillDisc"
        '
        'cmbRoundOff
        '
        Me.cmbRoundOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRoundOff.FormattingEnabled = True
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        Me.cmbRoundOff.Location = New System.Drawing.Point(981, 431)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(37, 21)
        Me.cmbRoundOff.TabIndex = 41
        '
        'txtRoundOff
        '
        Me.txtRoundOff.BackColor = System.Drawing.Color.White
        Me.txtRoundOff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRoundOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRoundOff.Location = New System.Drawing.Point(1021, 431)
        Me.txtRoundOff.MaxLength = 50
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(61, 21)
        Me.txtRoundOff.TabIndex = 67
        Me.txtRoundOff.TabStop = False
        Me.txtRoundOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(1009, 414)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 15)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "Round Off"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(413, 435)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 15)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "-"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(497, 435)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 15)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "+"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalQty.Enabled = False
        Me.txtTotalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalQty.Location = New System.Drawing.Point(66, 431)
        Me.txtTotalQty.MaxLength = 50
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(103, 21)
        Me.txtTotalQty.TabIndex = 75
        Me.txtTotalQty.TabStop = False
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtOtherChargeAct
        '
        Me.TxtOtherChargeAct.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOtherChargeAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherChargeAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(614, -98)
        Me.TxtOtherChargeAct.MaxLength = 50
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.ReadOnly = True
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(109, 14)
        Me.TxtOtherChargeAct.TabIndex = 31
        Me.TxtOtherChargeAct.TabStop = False
        Me.TxtOtherChargeAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtOtherCharge
        '
        Me.TxtOtherCharge.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOtherCharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherCharge.Enabled = False
        Me.TxtOtherCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOtherCharge.Location = New System.Drawing.Point(874, 432)
        Me.TxtOtherCharge.MaxLength = 50
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.ReadOnly = True
        Me.TxtOtherCharge.Size = New System.Drawing.Size(90, 21)
        Me.TxtOtherCharge.TabIndex = 27
        Me.TxtOtherCharge.TabStop = False
        Me.TxtOtherCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabBill
        '
        Me.TabBill.Controls.Add(Me.Tabpg1)
        Me.TabBill.Controls.Add(Me.TabPg2)
        Me.TabBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabBill.Location = New System.Drawing.Point(3, 156)
        Me.TabBill.Name = "TabBill"
        Me.TabBill.SelectedIndex = 0
        Me.TabBill.Size = New System.Drawing.Size(1237, 255)
        Me.TabBill.TabIndex = 1
        '
        'Tabpg1
        '
        Me.Tabpg1.Controls.Add(Me.PnlGridDetails)
        Me.Tabpg1.Location = New System.Drawing.Point(4, 22)
        Me.Tabpg1.Name = "Tabpg1"
        Me.Tabpg1.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabpg1.Size = New System.Drawing.Size(1229, 227)
        Me.Tabpg1.TabIndex = 0
        Me.Tabpg1.Text = "Product Details"
        Me.Tabpg1.UseVisualStyleBackColor = True
        '
        'PnlGridDetails
        '
        Me.PnlGridDetails.Controls.Add(Me.LblMessage)
        Me.PnlGridDetails.Controls.Add(Me.PanelImage)
        Me.PnlGridDetails.Controls.Add(Me.PnlPurchaseRate)
        Me.PnlGridDetails.Controls.Add(Me.GridDetails)
        Me.PnlGridDetails.Location = New System.Drawing.Point(3, 2)
        Me.PnlGridDetails.Name = "PnlGridDetails"
        Me.PnlGridDetails.Size = New System.Drawing.Size(1231, 221)
        Me.PnlGridDetails.TabIndex = 27
        '
        'LblMessage
        '
        Me.LblMessage.AutoSize = True
        Me.LblMessage.BackColor = System.Drawing.Color.SkyBlue
        Me.LblMessage.Font = New System.Drawing.Font("Calibri", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessage.Location = New System.Drawing.Point(532, 99)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(95, 16)
        Me.LblMessage.TabIndex = 27
        Me.LblMessage.Text = "LblMessage"
        '
        'PanelImage
        '
        Me.PanelImage.BackColor = System.Drawing.Color.Transparent
        Me.PanelImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelImage.Controls.Add(Me.PictureBox1)
        Me.PanelImage.Controls.Add(Me.PictureBoxlogo)
        Me.PanelImage.Controls.Add(Me.Lbproductname)
        Me.PanelImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelImage.Location = New System.Drawing.Point(269, 2)
        Me.PanelImage.Name = "PanelImage"
        Me.PanelImage.Size = New System.Drawing.Size(273, 215)
        Me.PanelImage.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(251, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 18)
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxlogo
        '
        Me.PictureBoxlogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxlogo.Location = New System.Drawing.Point(5, 16)
        Me.PictureBoxlogo.Name = "PictureBoxlogo"
        Me.PictureBoxlogo.Size = New System.Drawing.Size(261, 193)
        Me.PictureBoxlogo.TabIndex = 18
        Me.PictureBoxlogo.TabStop = False
        '
        'Lbproductname
        '
        Me.Lbproductname.BackColor = System.Drawing.Color.Transparent
        Me.Lbproductname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbproductname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbproductname.Location = New System.Drawing.Point(5, 0)
        Me.Lbproductname.Name = "Lbproductname"
        Me.Lbproductname.Size = New System.Drawing.Size(244, 15)
        Me.Lbproductname.TabIndex = 0
        Me.Lbproductname.Text = "Product Name"
        Me.Lbproductname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlPurchaseRate
        '
        Me.PnlPurchaseRate.BackColor = System.Drawing.Color.SkyBlue
        Me.PnlPurchaseRate.Controls.Add(Me.PictureBox2)
        Me.PnlPurchaseRate.Controls.Add(Me.GrdPurDtls)
        Me.PnlPurchaseRate.Controls.Add(Me.label17)
        Me.PnlPurchaseRate.Location = New System.Drawing.Point(184, 43)
        Me.PnlPurchaseRate.Name = "PnlPurchaseRate"
        Me.PnlPurchaseRate.Size = New System.Drawing.Size(824, 152)
        Me.PnlPurchaseRate.TabIndex = 17
        Me.PnlPurchaseRate.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(802, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 18)
        Me.PictureBox2.TabIndex = 100
        Me.PictureBox2.TabStop = False
        '
        'label17
        '
        Me.label17.AutoSize = True
        Me.label17.BackColor = System.Drawing.Color.Transparent
        Me.label17.Enabled = False
        Me.label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label17.ForeColor = System.Drawing.Color.Black
        Me.label17.Location = New System.Drawing.Point(205, 3)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(180, 15)
        Me.label17.TabIndex = 0
        Me.label17.Text = "Previous Purchase Price Details"
        '
        'TabPg2
        '
        Me.TabPg2.Controls.Add(Me.GridOtherCharges)
        Me.TabPg2.Location = New System.Drawing.Point(4, 22)
        Me.TabPg2.Name = "TabPg2"
        Me.TabPg2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPg2.Size = New System.Drawing.Size(1229, 227)
        Me.TabPg2.TabIndex = 1
        Me.TabPg2.Text = "Other Charges"
        Me.TabPg2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(857, 435)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "+"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(765, 435)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 15)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "+"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(676, 435)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 15)
        Me.Label12.TabIndex = 74
        Me.Label12.Text = "+"
        '
        'LabelPlus1
        '
        Me.LabelPlus1.AutoSize = True
        Me.LabelPlus1.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlus1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPlus1.Location = New System.Drawing.Point(581, 435)
        Me.LabelPlus1.Name = "LabelPlus1"
        Me.LabelPlus1.Size = New System.Drawing.Size(12, 15)
        Me.LabelPlus1.TabIndex = 70
        Me.LabelPlus1.Text = "+"
        '
        'LabelEqual
        '
        Me.LabelEqual.AutoSize = True
        Me.LabelEqual.BackColor = System.Drawing.Color.Transparent
        Me.LabelEqual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEqual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEqual.Location = New System.Drawing.Point(1099, 435)
        Me.LabelEqual.Name = "LabelEqual"
        Me.LabelEqual.Size = New System.Drawing.Size(12, 15)
        Me.LabelEqual.TabIndex = 69
        Me.LabelEqual.Text = "="
        '
        'txtDutyAmt
        '
        Me.txtDutyAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtDutyAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDutyAmt.Enabled = False
        Me.txtDutyAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDutyAmt.Location = New System.Drawing.Point(512, 432)
        Me.txtDutyAmt.MaxLength = 50
        Me.txtDutyAmt.Name = "txtDutyAmt"
        Me.txtDutyAmt.Size = New System.Drawing.Size(68, 21)
        Me.txtDutyAmt.TabIndex = 59
        Me.txtDutyAmt.TabStop = False
        Me.txtDutyAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDiscAmt
        '
        Me.txtDiscAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtDiscAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscAmt.Enabled = False
        Me.txtDiscAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscAmt.Location = New System.Drawing.Point(427, 432)
        Me.txtDiscAmt.MaxLength = 50
        Me.txtDiscAmt.Name = "txtDiscAmt"
        Me.txtDiscAmt.Size = New System.Drawing.Size(67, 21)
        Me.txtDiscAmt.TabIndex = 49
        Me.txtDiscAmt.TabStop = False
        Me.txtDiscAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTotalAmount.Enabled = False
        Me.TextBoxTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(179, 431)
        Me.TextBoxTotalAmount.MaxLength = 50
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(103, 21)
        Me.TextBoxTotalAmount.TabIndex = 47
        Me.TextBoxTotalAmount.TabStop = False
        Me.TextBoxTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(529, 414)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 15)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Cess"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(431, 414)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 15)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Discount"
        '
        'LabelTotalAmount
        '
        Me.LabelTotalAmount.AutoSize = True
        Me.LabelTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelTotalAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotalAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTotalAmount.Location = New System.Drawing.Point(186, 413)
        Me.LabelTotalAmount.Name = "LabelTotalAmount"
        Me.LabelTotalAmount.Size = New System.Drawing.Size(91, 15)
        Me.LabelTotalAmount.TabIndex = 46
        Me.LabelTotalAmount.Text = "Total Amount"
        '
        'txtIGSTAmt
        '
        Me.txtIGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtIGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIGSTAmt.Enabled = False
        Me.txtIGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIGSTAmt.Location = New System.Drawing.Point(783, 432)
        Me.txtIGSTAmt.MaxLength = 50
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(71, 21)
        Me.txtIGSTAmt.TabIndex = 85
        Me.txtIGSTAmt.TabStop = False
        Me.txtIGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(800, 414)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 15)
        Me.Label13.TabIndex = 86
        Me.Label13.Text = "IGST"
        '
        'txtSGSTAmt
        '
        Me.txtSGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtSGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSGSTAmt.Enabled = False
        Me.txtSGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSGSTAmt.Location = New System.Drawing.Point(692, 432)
        Me.txtSGSTAmt.MaxLength = 50
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(70, 21)
        Me.txtSGSTAmt.TabIndex = 83
        Me.txtSGSTAmt.TabStop = False
        Me.txtSGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(705, 414)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 15)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "SGST"
        '
        'txtCGSTAmt
        '
        Me.txtCGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtCGSTAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCGSTAmt.Enabled = False
        Me.txtCGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCGSTAmt.Location = New System.Drawing.Point(598, 432)
        Me.txtCGSTAmt.MaxLength = 50
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(74, 21)
        Me.txtCGSTAmt.TabIndex = 79
        Me.txtCGSTAmt.TabStop = False
        Me.txtCGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelVATAmount
        '
        Me.LabelVATAmount.AutoSize = True
        Me.LabelVATAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelVATAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVATAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVATAmount.Location = New System.Drawing.Point(618, 414)
        Me.LabelVATAmount.Name = "LabelVATAmount"
        Me.LabelVATAmount.Size = New System.Drawing.Size(43, 15)
        Me.LabelVATAmount.TabIndex = 51
        Me.LabelVATAmount.Text = "CGST"
        '
        'TextBoxNetAmount
        '
        Me.TextBoxNetAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNetAmount.Enabled = False
        Me.TextBoxNetAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(1114, 432)
        Me.TextBoxNetAmount.MaxLength = 50
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(109, 21)
        Me.TextBoxNetAmount.TabIndex = 89
        Me.TextBoxNetAmount.TabStop = False
        Me.TextBoxNetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelNetAmount
        '
        Me.LabelNetAmount.AutoSize = True
        Me.LabelNetAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelNetAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNetAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelNetAmount.Location = New System.Drawing.Point(1131, 414)
        Me.LabelNetAmount.Name = "LabelNetAmount"
        Me.LabelNetAmount.Size = New System.Drawing.Size(81, 15)
        Me.LabelNetAmount.TabIndex = 53
        Me.LabelNetAmount.Text = "Net Amount"
        '
        'GroupBoxAddDelete
        '
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonAddRow)
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonDeleteRow)
        Me.GroupBoxAddDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDelete.Location = New System.Drawing.Point(3, 409)
        Me.GroupBoxAddDelete.Name = "GroupBoxAddDelete"
        Me.GroupBoxAddDelete.Size = New System.Drawing.Size(57, 40)
        Me.GroupBoxAddDelete.TabIndex = 17
        Me.GroupBoxAddDelete.TabStop = False
        '
        'ButtonAddRow
        '
        Me.ButtonAddRow.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonAddRow.ImageIndex = 7
        Me.ButtonAddRow.ImageList = Me.imgIcon
        Me.ButtonAddRow.Location = New System.Drawing.Point(2, 16)
        Me.ButtonAddRow.Name = "ButtonAddRow"
        Me.ButtonAddRow.Size = New System.Drawing.Size(22, 19)
        Me.ButtonAddRow.TabIndex = 0
        Me.ButtonAddRow.TabStop = False
        Me.ButtonAddRow.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDeleteRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonDeleteRow.ImageIndex = 8
        Me.ButtonDeleteRow.ImageList = Me.imgIcon
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(30, 16)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(22, 19)
        Me.ButtonDeleteRow.TabIndex = 7
        Me.ButtonDeleteRow.TabStop = False
        '
        'GroupBoxTermsConditions
        '
        Me.GroupBoxTermsConditions.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxTermsConditions.Controls.Add(Me.Label21)
        Me.GroupBoxTermsConditions.Controls.Add(Me.TextBoxTax)
        Me.GroupBoxTermsConditions.Controls.Add(Me.LabelDelivery)
        Me.GroupBoxTermsConditions.Controls.Add(Me.TextBoxDelivery)
        Me.GroupBoxTermsConditions.Controls.Add(Me.CheckPrdimg)
        Me.GroupBoxTermsConditions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTermsConditions.Location = New System.Drawing.Point(6, 452)
        Me.GroupBoxTermsConditions.Name = "GroupBoxTermsConditions"
        Me.GroupBoxTermsConditions.Size = New System.Drawing.Size(1227, 41)
        Me.GroupBoxTermsConditions.TabIndex = 18
        Me.GroupBoxTermsConditions.TabStop = False
        Me.GroupBoxTermsConditions.Text = "Terms && Conditions"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(541, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 15)
        Me.Label21.TabIndex = 64
        Me.Label21.Text = "Delivery Period"
        '
        'TextBoxTax
        '
        Me.TextBoxTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTax.Location = New System.Drawing.Point(649, 15)
        Me.TextBoxTax.MaxLength = 100
        Me.TextBoxTax.Name = "TextBoxTax"
        Me.TextBoxTax.Size = New System.Drawing.Size(411, 21)
        Me.TextBoxTax.TabIndex = 65
        '
        'LabelDelivery
        '
        Me.LabelDelivery.AutoSize = True
        Me.LabelDelivery.BackColor = System.Drawing.Color.Transparent
        Me.LabelDelivery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDelivery.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDelivery.Location = New System.Drawing.Point(9, 16)
        Me.LabelDelivery.Name = "LabelDelivery"
        Me.LabelDelivery.Size = New System.Drawing.Size(106, 15)
        Me.LabelDelivery.TabIndex = 60
        Me.LabelDelivery.Text = "Delivery Term's"
        '
        'TextBoxDelivery
        '
        Me.TextBoxDelivery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDelivery.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDelivery.Location = New System.Drawing.Point(117, 15)
        Me.TextBoxDelivery.MaxLength = 100
        Me.TextBoxDelivery.Name = "TextBoxDelivery"
        Me.TextBoxDelivery.Size = New System.Drawing.Size(421, 21)
        Me.TextBoxDelivery.TabIndex = 61
        '
        'CheckPrdimg
        '
        Me.CheckPrdimg.AutoSize = True
        Me.CheckPrdimg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPrdimg.Location = New System.Drawing.Point(1071, 16)
        Me.CheckPrdimg.Name = "CheckPrdimg"
        Me.CheckPrdimg.Size = New System.Drawing.Size(133, 17)
        Me.CheckPrdimg.TabIndex = 92
        Me.CheckPrdimg.Text = "With Product Image"
        Me.CheckPrdimg.UseVisualStyleBackColor = True
        '
        'GroupBoxHeader
        '
        Me.GroupBoxHeader.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxHeader.Controls.Add(Me.Chkboxsearchall)
        Me.GroupBoxHeader.Controls.Add(Me.lablewait)
        Me.GroupBoxHeader.Controls.Add(Me.CBFromQuotation)
        Me.GroupBoxHeader.Controls.Add(Me.Label28)
        Me.GroupBoxHeader.Controls.Add(Me.Label26)
        Me.GroupBoxHeader.Controls.Add(Me.txtComContactNo)
        Me.GroupBoxHeader.Controls.Add(Me.txtComConPerson)
        Me.GroupBoxHeader.Controls.Add(Me.Label23)
        Me.GroupBoxHeader.Controls.Add(Me.Label24)
        Me.GroupBoxHeader.Controls.Add(Me.txtcontactno)
        Me.GroupBoxHeader.Controls.Add(Me.txtcontactperson)
        Me.GroupBoxHeader.Controls.Add(Me.Label20)
        Me.GroupBoxHeader.Controls.Add(Me.Label19)
        Me.GroupBoxHeader.Controls.Add(Me.txtCRMno)
        Me.GroupBoxHeader.Controls.Add(Me.lblCRM)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxDepart)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCusBranch)
        Me.GroupBoxHeader.Controls.Add(Me.GrpQuoType)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxPayment)
        Me.GroupBoxHeader.Controls.Add(Me.PanelinvoiceRate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelPayment)
        Me.GroupBoxHeader.Controls.Add(Me.LblDepart)
        Me.GroupBoxHeader.Controls.Add(Me.LabelPreviousPriceDetails)
        Me.GroupBoxHeader.Controls.Add(Me.LblCusBranch)
        Me.GroupBoxHeader.Controls.Add(Me.LabelBank)
        Me.GroupBoxHeader.Controls.Add(Me.TxtBank)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxApproveBy)
        Me.GroupBoxHeader.Controls.Add(Me.LabelApproveBy)
        Me.GroupBoxHeader.Controls.Add(Me.DateTimePickerApproveDate)
        Me.GroupBoxHeader.Controls.Add(Me.CheckBoxApporve)
        Me.GroupBoxHeader.Controls.Add(Me.Label3)
        Me.GroupBoxHeader.Controls.Add(Me.txtExRate)
        Me.GroupBoxHeader.Controls.Add(Me.Label4)
        Me.GroupBoxHeader.Controls.Add(Me.LabelSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.LblCompSalesman)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.Label8)
        Me.GroupBoxHeader.Controls.Add(Me.txtCurrency)
        Me.GroupBoxHeader.Controls.Add(Me.lblCurrency)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCustomerName)
        Me.GroupBoxHeader.Controls.Add(Me.LabelCustomerName)
        Me.GroupBoxHeader.Controls.Add(Me.LabelContactPerson)
        Me.GroupBoxHeader.Controls.Add(Me.Label15)
        Me.GroupBoxHeader.Controls.Add(Me.LabelCustomerNameError)
        Me.GroupBoxHeader.Controls.Add(Me.LabelDate)
        Me.GroupBoxHeader.Controls.Add(Me.TextboxQuotationNo)
        Me.GroupBoxHeader.Controls.Add(Me.LabelRemarks)
        Me.GroupBoxHeader.Controls.Add(Me.LabelQuotationNo)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxRemarks)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCustomerCode)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxBranch)
        Me.GroupBoxHeader.Controls.Add(Me.DateTimePickerQuotationDate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelRefNo)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxRefNo)
        Me.GroupBoxHeader.Location = New System.Drawing.Point(1, -1)
        Me.GroupBoxHeader.Name = "GroupBoxHeader"
        Me.GroupBoxHeader.Size = New System.Drawing.Size(1240, 154)
        Me.GroupBoxHeader.TabIndex = 1
        Me.GroupBoxHeader.TabStop = False
        '
        'Chkboxsearchall
        '
        Me.Chkboxsearchall.AutoSize = True
        Me.Chkboxsearchall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chkboxsearchall.Location = New System.Drawing.Point(1093, 107)
        Me.Chkboxsearchall.Name = "Chkboxsearchall"
        Me.Chkboxsearchall.Size = New System.Drawing.Size(81, 17)
        Me.Chkboxsearchall.TabIndex = 65
        Me.Chkboxsearchall.Text = "Search all"
        Me.Chkboxsearchall.UseVisualStyleBackColor = True
        '
        'lablewait
        '
        Me.lablewait.AutoSize = True
        Me.lablewait.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lablewait.ForeColor = System.Drawing.Color.Blue
        Me.lablewait.Location = New System.Drawing.Point(379, 112)
        Me.lablewait.Name = "lablewait"
        Me.lablewait.Size = New System.Drawing.Size(0, 16)
        Me.lablewait.TabIndex = 64
        '
        'CBFromQuotation
        '
        Me.CBFromQuotation.AutoSize = True
        Me.CBFromQuotation.Location = New System.Drawing.Point(610, 101)
        Me.CBFromQuotation.Name = "CBFromQuotation"
        Me.CBFromQuotation.Size = New System.Drawing.Size(15, 14)
        Me.CBFromQuotation.TabIndex = 62
        Me.CBFromQuotation.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(630, 99)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(155, 15)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "Get Product from Quotation"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(594, 70)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(53, 15)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "Ex. Rate"
        '
        'txtComContactNo
        '
        Me.txtComContactNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComContactNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComContactNo.Location = New System.Drawing.Point(786, 127)
        Me.txtComContactNo.MaxLength = 50
        Me.txtComContactNo.Name = "txtComContactNo"
        Me.txtComContactNo.Size = New System.Drawing.Size(130, 21)
        Me.txtComContactNo.TabIndex = 61
        '
        'txtComConPerson
        '
        Me.txtComConPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtComConPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComConPerson.Location = New System.Drawing.Point(1057, 128)
        Me.txtComConPerson.MaxLength = 50
        Me.txtComConPerson.Name = "txtComConPerson"
        Me.txtComConPerson.Size = New System.Drawing.Size(176, 21)
        Me.txtComConPerson.TabIndex = 60
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(673, 130)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 15)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "Branch. Contact No"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(916, 130)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(135, 15)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "Branch. Contact Person"
        '
        'txtcontactno
        '
        Me.txtcontactno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcontactno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcontactno.Location = New System.Drawing.Point(287, 70)
        Me.txtcontactno.MaxLength = 50
        Me.txtcontactno.Name = "txtcontactno"
        Me.txtcontactno.Size = New System.Drawing.Size(114, 21)
        Me.txtcontactno.TabIndex = 22
        '
        'txtcontactperson
        '
        Me.txtcontactperson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcontactperson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcontactperson.Location = New System.Drawing.Point(89, 70)
        Me.txtcontactperson.MaxLength = 50
        Me.txtcontactperson.Name = "txtcontactperson"
        Me.txtcontactperson.Size = New System.Drawing.Size(129, 21)
        Me.txtcontactperson.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(219, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(67, 15)
        Me.Label20.TabIndex = 53
        Me.Label20.Text = "Contact No"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(-1, 73)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 15)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "Contact Person"
        '
        'txtCRMno
        '
        Me.txtCRMno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCRMno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRMno.Location = New System.Drawing.Point(280, 124)
        Me.txtCRMno.MaxLength = 50
        Me.txtCRMno.Name = "txtCRMno"
        Me.txtCRMno.Size = New System.Drawing.Size(122, 21)
        Me.txtCRMno.TabIndex = 26
        '
        'lblCRM
        '
        Me.lblCRM.AutoSize = True
        Me.lblCRM.BackColor = System.Drawing.Color.Transparent
        Me.lblCRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCRM.Location = New System.Drawing.Point(194, 125)
        Me.lblCRM.Name = "lblCRM"
        Me.lblCRM.Size = New System.Drawing.Size(74, 15)
        Me.lblCRM.TabIndex = 50
        Me.lblCRM.Text = "CRM Quote "
        '
        'TextBoxDepart
        '
        Me.TextBoxDepart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDepart.Location = New System.Drawing.Point(88, 124)
        Me.TextBoxDepart.MaxLength = 50
        Me.TextBoxDepart.Name = "TextBoxDepart"
        Me.TextBoxDepart.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxDepart.TabIndex = 25
        '
        'TextBoxCusBranch
        '
        Me.TextBoxCusBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCusBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCusBranch.Location = New System.Drawing.Point(512, 125)
        Me.TextBoxCusBranch.MaxLength = 50
        Me.TextBoxCusBranch.Name = "TextBoxCusBranch"
        Me.TextBoxCusBranch.Size = New System.Drawing.Size(160, 21)
        Me.TextBoxCusBranch.TabIndex = 24
        '
        'GrpQuoType
        '
        Me.GrpQuoType.Controls.Add(Me.RbtExport)
        Me.GrpQuoType.Controls.Add(Me.RbtLocal)
        Me.GrpQuoType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpQuoType.Location = New System.Drawing.Point(365, 3)
        Me.GrpQuoType.Name = "GrpQuoType"
        Me.GrpQuoType.Size = New System.Drawing.Size(126, 35)
        Me.GrpQuoType.TabIndex = 6
        Me.GrpQuoType.TabStop = False
        Me.GrpQuoType.Text = "Quotation Type"
        '
        'RbtExport
        '
        Me.RbtExport.AutoSize = True
        Me.RbtExport.Location = New System.Drawing.Point(65, 13)
        Me.RbtExport.Name = "RbtExport"
        Me.RbtExport.Size = New System.Drawing.Size(60, 17)
        Me.RbtExport.TabIndex = 1
        Me.RbtExport.Text = "Export"
        Me.RbtExport.UseVisualStyleBackColor = True
        '
        'RbtLocal
        '
        Me.RbtLocal.AutoSize = True
        Me.RbtLocal.Checked = True
        Me.RbtLocal.Location = New System.Drawing.Point(5, 13)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(55, 17)
        Me.RbtLocal.TabIndex = 0
        Me.RbtLocal.TabStop = True
        Me.RbtLocal.Text = "Local"
        Me.RbtLocal.UseVisualStyleBackColor = True
        '
        'TextBoxPayment
        '
        Me.TextBoxPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPayment.FormattingEnabled = True
        Me.TextBoxPayment.Location = New System.Drawing.Point(487, 96)
        Me.TextBoxPayment.Name = "TextBoxPayment"
        Me.TextBoxPayment.Size = New System.Drawing.Size(107, 22)
        Me.TextBoxPayment.TabIndex = 23
        '
        'PanelinvoiceRate
        '
        Me.PanelinvoiceRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelinvoiceRate.Controls.Add(Me.DataGridView1)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice4)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice3)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice2)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice1)
        Me.PanelinvoiceRate.Location = New System.Drawing.Point(791, 14)
        Me.PanelinvoiceRate.Name = "PanelinvoiceRate"
        Me.PanelinvoiceRate.Size = New System.Drawing.Size(292, 101)
        Me.PanelinvoiceRate.TabIndex = 40
        '
        'DataGridView1
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.Desktop
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.ColumnHeadersHeight = 34
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.ColumnHeadersVisible = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.Location = New System.Drawing.Point(-2, -2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Verdana", 7.5!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 1000
        Me.DataGridView1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.Size = New System.Drawing.Size(292, 102)
        Me.DataGridView1.TabIndex = 16
        '
        'PanelInvoice4
        '
        Me.PanelInvoice4.BackColor = System.Drawing.Color.LavenderBlush
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice41)
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice43)
        Me.PanelInvoice4.Location = New System.Drawing.Point(-1, 77)
        Me.PanelInvoice4.Name = "PanelInvoice4"
        Me.PanelInvoice4.Size = New System.Drawing.Size(276, 24)
        Me.PanelInvoice4.TabIndex = 2
        '
        'Labelinvoice41
        '
        Me.Labelinvoice41.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Labelinvoice41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice41.Location = New System.Drawing.Point(4, 4)
        Me.Labelinvoice41.Name = "Labelinvoice41"
        Me.Labelinvoice41.Size = New System.Drawing.Size(142, 13)
        Me.Labelinvoice41.TabIndex = 0
        Me.Labelinvoice41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice43
        '
        Me.Labelinvoice43.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice43.Location = New System.Drawing.Point(130, 2)
        Me.Labelinvoice43.Name = "Labelinvoice43"
        Me.Labelinvoice43.Size = New System.Drawing.Size(142, 18)
        Me.Labelinvoice43.TabIndex = 0
        Me.Labelinvoice43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelInvoice3
        '
        Me.PanelInvoice3.BackColor = System.Drawing.Color.Moccasin
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice31)
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice33)
        Me.PanelInvoice3.Location = New System.Drawing.Point(-1, 51)
        Me.PanelInvoice3.Name = "PanelInvoice3"
        Me.PanelInvoice3.Size = New System.Drawing.Size(276, 24)
        Me.PanelInvoice3.TabIndex = 0
        '
        'Labelinvoice31
        '
        Me.Labelinvoice31.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Labelinvoice31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice31.Location = New System.Drawing.Point(16, 3)
        Me.Labelinvoice31.Name = "Labelinvoice31"
        Me.Labelinvoice31.Size = New System.Drawing.Size(134, 13)
        Me.Labelinvoice31.TabIndex = 26
        Me.Labelinvoice31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice33
        '
        Me.Labelinvoice33.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice33.Location = New System.Drawing.Point(130, 3)
        Me.Labelinvoice33.Name = "Labelinvoice33"
        Me.Labelinvoice33.Size = New System.Drawing.Size(142, 13)
        Me.Labelinvoice33.TabIndex = 0
        Me.Labelinvoice33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelInvoice2
        '
        Me.PanelInvoice2.BackColor = System.Drawing.Color.LavenderBlush
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice21)
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice23)
        Me.PanelInvoice2.Location = New System.Drawing.Point(-1, 26)
        Me.PanelInvoice2.Name = "PanelInvoice2"
        Me.PanelInvoice2.Size = New System.Drawing.Size(276, 24)
        Me.PanelInvoice2.TabIndex = 1
        '
        'Labelinvoice21
        '
        Me.Labelinvoice21.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Labelinvoice21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice21.Location = New System.Drawing.Point(3, 5)
        Me.Labelinvoice21.Name = "Labelinvoice21"
        Me.Labelinvoice21.Size = New System.Drawing.Size(130, 13)
        Me.Labelinvoice21.TabIndex = 0
        Me.Labelinvoice21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Labelinvoice23
        '
        Me.Labelinvoice23.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice23.Location = New System.Drawing.Point(127, 3)
        Me.Labelinvoice23.Name = "Labelinvoice23"
        Me.Labelinvoice23.Size = New System.Drawing.Size(145, 17)
        Me.Labelinvoice23.TabIndex = 0
        Me.Labelinvoice23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelInvoice1
        '
        Me.PanelInvoice1.BackColor = System.Drawing.Color.Moccasin
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice13)
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice11)
        Me.PanelInvoice1.Location = New System.Drawing.Point(-1, -1)
        Me.PanelInvoice1.Name = "PanelInvoice1"
        Me.PanelInvoice1.Size = New System.Drawing.Size(276, 24)
        Me.PanelInvoice1.TabIndex = 0
        '
        'Labelinvoice13
        '
        Me.Labelinvoice13.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelinvoice13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice13.Location = New System.Drawing.Point(127, 3)
        Me.Labelinvoice13.Name = "Labelinvoice13"
        Me.Labelinvoice13.Size = New System.Drawing.Size(144, 15)
        Me.Labelinvoice13.TabIndex = 0
        Me.Labelinvoice13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Labelinvoice11
        '
        Me.Labelinvoice11.AutoSize = True
        Me.Labelinvoice11.BackColor = System.Drawing.Color.Transparent
        Me.Labelinvoice11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Labelinvoice11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Labelinvoice11.Location = New System.Drawing.Point(5, 3)
        Me.Labelinvoice11.Name = "Labelinvoice11"
        Me.Labelinvoice11.Size = New System.Drawing.Size(0, 15)
        Me.Labelinvoice11.TabIndex = 26
        Me.Labelinvoice11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPayment
        '
        Me.LabelPayment.AutoSize = True
        Me.LabelPayment.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayment.Location = New System.Drawing.Point(415, 96)
        Me.LabelPayment.Name = "LabelPayment"
        Me.LabelPayment.Size = New System.Drawing.Size(68, 15)
        Me.LabelPayment.TabIndex = 54
        Me.LabelPayment.Text = "Pay Term's"
        '
        'LblDepart
        '
        Me.LblDepart.AutoSize = True
        Me.LblDepart.BackColor = System.Drawing.Color.Transparent
        Me.LblDepart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDepart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblDepart.Location = New System.Drawing.Point(4, 125)
        Me.LblDepart.Name = "LblDepart"
        Me.LblDepart.Size = New System.Drawing.Size(72, 15)
        Me.LblDepart.TabIndex = 49
        Me.LblDepart.Text = "Department"
        '
        'LabelPreviousPriceDetails
        '
        Me.LabelPreviousPriceDetails.AutoSize = True
        Me.LabelPreviousPriceDetails.BackColor = System.Drawing.Color.Transparent
        Me.LabelPreviousPriceDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelPreviousPriceDetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPreviousPriceDetails.Location = New System.Drawing.Point(811, 5)
        Me.LabelPreviousPriceDetails.Name = "LabelPreviousPriceDetails"
        Me.LabelPreviousPriceDetails.Size = New System.Drawing.Size(160, 15)
        Me.LabelPreviousPriceDetails.TabIndex = 41
        Me.LabelPreviousPriceDetails.Text = "Previous Sales Price Details"
        '
        'LblCusBranch
        '
        Me.LblCusBranch.AutoSize = True
        Me.LblCusBranch.BackColor = System.Drawing.Color.Transparent
        Me.LblCusBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCusBranch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblCusBranch.Location = New System.Drawing.Point(409, 126)
        Me.LblCusBranch.Name = "LblCusBranch"
        Me.LblCusBranch.Size = New System.Drawing.Size(102, 15)
        Me.LblCusBranch.TabIndex = 52
        Me.LblCusBranch.Text = "Customer Branch"
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(416, 68)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(35, 15)
        Me.LabelBank.TabIndex = 55
        Me.LabelBank.Text = "Bank"
        '
        'TxtBank
        '
        Me.TxtBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBank.Location = New System.Drawing.Point(487, 68)
        Me.TxtBank.MaxLength = 50
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(100, 21)
        Me.TxtBank.TabIndex = 20
        '
        'TextBoxApproveBy
        '
        Me.TextBoxApproveBy.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxApproveBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxApproveBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxApproveBy.Location = New System.Drawing.Point(1105, 53)
        Me.TextBoxApproveBy.MaxLength = 50
        Me.TextBoxApproveBy.Name = "TextBoxApproveBy"
        Me.TextBoxApproveBy.Size = New System.Drawing.Size(118, 21)
        Me.TextBoxApproveBy.TabIndex = 29
        '
        'LabelApproveBy
        '
        Me.LabelApproveBy.AutoSize = True
        Me.LabelApproveBy.BackColor = System.Drawing.Color.Transparent
        Me.LabelApproveBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelApproveBy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelApproveBy.Location = New System.Drawing.Point(1025, 55)
        Me.LabelApproveBy.Name = "LabelApproveBy"
        Me.LabelApproveBy.Size = New System.Drawing.Size(74, 15)
        Me.LabelApproveBy.TabIndex = 47
        Me.LabelApproveBy.Text = "Approved By"
        '
        'DateTimePickerApproveDate
        '
        Me.DateTimePickerApproveDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerApproveDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerApproveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerApproveDate.Location = New System.Drawing.Point(1142, 4)
        Me.DateTimePickerApproveDate.Name = "DateTimePickerApproveDate"
        Me.DateTimePickerApproveDate.Size = New System.Drawing.Size(81, 21)
        Me.DateTimePickerApproveDate.TabIndex = 4
        '
        'CheckBoxApporve
        '
        Me.CheckBoxApporve.AutoSize = True
        Me.CheckBoxApporve.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxApporve.Location = New System.Drawing.Point(1026, 3)
        Me.CheckBoxApporve.Name = "CheckBoxApporve"
        Me.CheckBoxApporve.Size = New System.Drawing.Size(110, 18)
        Me.CheckBoxApporve.TabIndex = 3
        Me.CheckBoxApporve.Text = "Approve && Date"
        Me.CheckBoxApporve.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(648, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(2, 8)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "*"
        '
        'txtExRate
        '
        Me.txtExRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExRate.Location = New System.Drawing.Point(658, 69)
        Me.txtExRate.MaxLength = 50
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(125, 21)
        Me.txtExRate.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(591, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Ex. Rate"
        '
        'LabelSalesMan
        '
        Me.LabelSalesMan.AutoSize = True
        Me.LabelSalesMan.BackColor = System.Drawing.Color.Transparent
        Me.LabelSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSalesMan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelSalesMan.Location = New System.Drawing.Point(415, 44)
        Me.LabelSalesMan.Name = "LabelSalesMan"
        Me.LabelSalesMan.Size = New System.Drawing.Size(66, 15)
        Me.LabelSalesMan.TabIndex = 0
        Me.LabelSalesMan.Text = "Sales Man"
        '
        'LblCompSalesman
        '
        Me.LblCompSalesman.BackColor = System.Drawing.Color.Transparent
        Me.LblCompSalesman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCompSalesman.ForeColor = System.Drawing.Color.Red
        Me.LblCompSalesman.Location = New System.Drawing.Point(468, 57)
        Me.LblCompSalesman.Name = "LblCompSalesman"
        Me.LblCompSalesman.Size = New System.Drawing.Size(2, 8)
        Me.LblCompSalesman.TabIndex = 0
        Me.LblCompSalesman.Text = "*"
        '
        'TextBoxSalesMan
        '
        Me.TextBoxSalesMan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSalesMan.Enabled = False
        Me.TextBoxSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSalesMan.Location = New System.Drawing.Point(487, 41)
        Me.TextBoxSalesMan.MaxLength = 20
        Me.TextBoxSalesMan.Name = "TextBoxSalesMan"
        Me.TextBoxSalesMan.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxSalesMan.TabIndex = 12
        Me.TextBoxSalesMan.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(645, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "*"
        Me.Label8.Visible = False
        '
        'txtCurrency
        '
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrency.Location = New System.Drawing.Point(658, 40)
        Me.txtCurrency.MaxLength = 50
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(125, 21)
        Me.txtCurrency.TabIndex = 13
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCurrency.Location = New System.Drawing.Point(592, 43)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(55, 15)
        Me.lblCurrency.TabIndex = 0
        Me.lblCurrency.Text = "Currency"
        '
        'TextBoxCustomerName
        '
        Me.TextBoxCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerName.Location = New System.Drawing.Point(177, 44)
        Me.TextBoxCustomerName.MaxLength = 50
        Me.TextBoxCustomerName.Name = "TextBoxCustomerName"
        Me.TextBoxCustomerName.Size = New System.Drawing.Size(224, 21)
        Me.TextBoxCustomerName.TabIndex = 11
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCustomerName.Location = New System.Drawing.Point(4, 47)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        '
        'LabelContactPerson
        '
        Me.LabelContactPerson.AutoSize = True
        Me.LabelContactPerson.BackColor = System.Drawing.Color.Transparent
        Me.LabelContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelContactPerson.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelContactPerson.Location = New System.Drawing.Point(497, 19)
        Me.LabelContactPerson.Name = "LabelContactPerson"
        Me.LabelContactPerson.Size = New System.Drawing.Size(46, 15)
        Me.LabelContactPerson.TabIndex = 0
        Me.LabelContactPerson.Text = "Branch"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(645, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(4, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "*"
        '
        'LabelCustomerNameError
        '
        Me.LabelCustomerNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustomerNameError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustomerNameError.Location = New System.Drawing.Point(76, 45)
        Me.LabelCustomerNameError.Name = "LabelCustomerNameError"
        Me.LabelCustomerNameError.Size = New System.Drawing.Size(4, 13)
        Me.LabelCustomerNameError.TabIndex = 0
        Me.LabelCustomerNameError.Text = "*"
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(179, 7)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(89, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "Quotation Date"
        '
        'TextboxQuotationNo
        '
        Me.TextboxQuotationNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxQuotationNo.Enabled = False
        Me.TextboxQuotationNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxQuotationNo.Location = New System.Drawing.Point(89, 3)
        Me.TextboxQuotationNo.MaxLength = 50
        Me.TextboxQuotationNo.Name = "TextboxQuotationNo"
        Me.TextboxQuotationNo.Size = New System.Drawing.Size(86, 21)
        Me.TextboxQuotationNo.TabIndex = 0
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.LabelRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRemarks.Location = New System.Drawing.Point(4, 100)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(48, 15)
        Me.LabelRemarks.TabIndex = 0
        Me.LabelRemarks.Text = "Subject"
        '
        'LabelQuotationNo
        '
        Me.LabelQuotationNo.AutoSize = True
        Me.LabelQuotationNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelQuotationNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQuotationNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelQuotationNo.Location = New System.Drawing.Point(4, 7)
        Me.LabelQuotationNo.Name = "LabelQuotationNo"
        Me.LabelQuotationNo.Size = New System.Drawing.Size(79, 15)
        Me.LabelQuotationNo.TabIndex = 0
        Me.LabelQuotationNo.Text = "Quotation No"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRemarks.Location = New System.Drawing.Point(89, 97)
        Me.TextBoxRemarks.MaxLength = 100
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(312, 21)
        Me.TextBoxRemarks.TabIndex = 19
        '
        'TextBoxCustomerCode
        '
        Me.TextBoxCustomerCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomerCode.Enabled = False
        Me.TextBoxCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerCode.Location = New System.Drawing.Point(89, 44)
        Me.TextBoxCustomerCode.MaxLength = 7
        Me.TextBoxCustomerCode.Name = "TextBoxCustomerCode"
        Me.TextBoxCustomerCode.Size = New System.Drawing.Size(86, 21)
        Me.TextBoxCustomerCode.TabIndex = 10
        Me.TextBoxCustomerCode.TabStop = False
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranch.Enabled = False
        Me.TextBoxBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranch.Location = New System.Drawing.Point(545, 15)
        Me.TextBoxBranch.MaxLength = 50
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.ReadOnly = True
        Me.TextBoxBranch.Size = New System.Drawing.Size(240, 21)
        Me.TextBoxBranch.TabIndex = 15
        '
        'DateTimePickerQuotationDate
        '
        Me.DateTimePickerQuotationDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerQuotationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerQuotationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerQuotationDate.Location = New System.Drawing.Point(270, 3)
        Me.DateTimePickerQuotationDate.Name = "DateTimePickerQuotationDate"
        Me.DateTimePickerQuotationDate.Size = New System.Drawing.Size(91, 21)
        Me.DateTimePickerQuotationDate.TabIndex = 1
        Me.DateTimePickerQuotationDate.TabStop = False
        '
        'LabelRefNo
        '
        Me.LabelRefNo.AutoSize = True
        Me.LabelRefNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelRefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRefNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRefNo.Location = New System.Drawing.Point(1034, 83)
        Me.LabelRefNo.Name = "LabelRefNo"
        Me.LabelRefNo.Size = New System.Drawing.Size(64, 15)
        Me.LabelRefNo.TabIndex = 0
        Me.LabelRefNo.Text = "Reference"
        Me.LabelRefNo.Visible = False
        '
        'TextBoxRefNo
        '
        Me.TextBoxRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRefNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRefNo.Location = New System.Drawing.Point(1109, 80)
        Me.TextBoxRefNo.MaxLength = 7
        Me.TextBoxRefNo.Name = "TextBoxRefNo"
        Me.TextBoxRefNo.Size = New System.Drawing.Size(117, 21)
        Me.TextBoxRefNo.TabIndex = 54
        Me.TextBoxRefNo.Visible = False
        '
        'PanelSeparator
        '
        Me.PanelSeparator.BackColor = System.Drawing.Color.LightBlue
        Me.PanelSeparator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSeparator.Location = New System.Drawing.Point(1, 126)
        Me.PanelSeparator.Name = "PanelSeparator"
        Me.PanelSeparator.Size = New System.Drawing.Size(895, 5)
        Me.PanelSeparator.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(866, 414)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 15)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Other Charges"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(72, 413)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 15)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Total Quantity"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(0, 0)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1227, 209)
        Me.GridDetails.TabIndex = 0
        '
        'GrdPurDtls
        '
        Me.GrdPurDtls.DataSource = Nothing
        Me.GrdPurDtls.Location = New System.Drawing.Point(4, 18)
        Me.GrdPurDtls.Name = "GrdPurDtls"
        Me.GrdPurDtls.OcxState = CType(resources.GetObject("GrdPurDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdPurDtls.Size = New System.Drawing.Size(820, 122)
        Me.GrdPurDtls.TabIndex = 0
        '
        'GridOtherCharges
        '
        Me.GridOtherCharges.DataSource = Nothing
        Me.GridOtherCharges.Location = New System.Drawing.Point(2, 2)
        Me.GridOtherCharges.Name = "GridOtherCharges"
        Me.GridOtherCharges.OcxState = CType(resources.GetObject("GridOtherCharges.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridOtherCharges.Size = New System.Drawing.Size(358, 137)
        Me.GridOtherCharges.TabIndex = 35
        '
        'FormQuotation
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1254, 581)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormQuotation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quotation"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.GroupBoxMailFormat.ResumeLayout(False)
        Me.GroupBoxMailFormat.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.TabBill.ResumeLayout(False)
        Me.Tabpg1.ResumeLayout(False)
        Me.PnlGridDetails.ResumeLayout(False)
        Me.PnlGridDetails.PerformLayout()
        Me.PanelImage.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPurchaseRate.ResumeLayout(False)
        Me.PnlPurchaseRate.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPg2.ResumeLayout(False)
        Me.GroupBoxAddDelete.ResumeLayout(False)
        Me.GroupBoxTermsConditions.ResumeLayout(False)
        Me.GroupBoxTermsConditions.PerformLayout()
        Me.GroupBoxHeader.ResumeLayout(False)
        Me.GroupBoxHeader.PerformLayout()
        Me.GrpQuoType.ResumeLayout(False)
        Me.GrpQuoType.PerformLayout()
        Me.PanelinvoiceRate.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInvoice4.ResumeLayout(False)
        Me.PanelInvoice3.ResumeLayout(False)
        Me.PanelInvoice2.ResumeLayout(False)
        Me.PanelInvoice1.ResumeLayout(False)
        Me.PanelInvoice1.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdPurDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
