' Designer part of FormProformaInvoice, written for the screen whose designer part was not shipped: it creates, names,
' places and adds the controls that the code of the class uses (fields in FormProformaInvoice.vb and its other parts),
' in a plain layout. The toolbar buttons carry the tags the toolbar code selects on, as on the quotation screen.
Namespace ELMEVEX
Partial Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridOtherCharges As AxFPSpreadADO.AxfpSpread

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.PanelForCreditAccess = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBoxUserPsw = New System.Windows.Forms.TextBox()
        Me.ButtonCreditAccess = New System.Windows.Forms.Button()
        Me.GroupBoxHeader = New System.Windows.Forms.GroupBox()
        Me.LabelQuotationNo = New System.Windows.Forms.Label()
        Me.TextboxQuotationNo = New System.Windows.Forms.TextBox()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerQuotationDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelContactPerson = New System.Windows.Forms.Label()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBoxInvoice = New System.Windows.Forms.ComboBox()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.TextBoxCustomerName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxCustomerCode = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextCusBranch = New System.Windows.Forms.TextBox()
        Me.LblDepart = New System.Windows.Forms.Label()
        Me.TextBoxDepart = New System.Windows.Forms.TextBox()
        Me.LabelSalesMan = New System.Windows.Forms.Label()
        Me.TextBoxSalesMan = New System.Windows.Forms.TextBox()
        Me.LblCompSalesman = New System.Windows.Forms.Label()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.LabelBank = New System.Windows.Forms.Label()
        Me.TxtBank = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.lblOrderNo = New System.Windows.Forms.Label()
        Me.txtLPONo = New System.Windows.Forms.TextBox()
        Me.LabelRefDate = New System.Windows.Forms.Label()
        Me.DtpLpo = New System.Windows.Forms.DateTimePicker()
        Me.LabelRefNo = New System.Windows.Forms.Label()
        Me.TextBoxRefNo = New System.Windows.Forms.TextBox()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CmbPaymentMode = New System.Windows.Forms.ComboBox()
        Me.Lbpaymentdetails = New System.Windows.Forms.Label()
        Me.TxtPaymentDetails = New System.Windows.Forms.TextBox()
        Me.LblPaydetails = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.GrpQuoType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtExport = New System.Windows.Forms.RadioButton()
        Me.CBFromQuotation = New System.Windows.Forms.CheckBox()
        Me.ChckboxIgstapplicable = New System.Windows.Forms.CheckBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.CheckBoxApporve = New System.Windows.Forms.CheckBox()
        Me.DateTimePickerApproveDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelApproveBy = New System.Windows.Forms.Label()
        Me.TextBoxApproveBy = New System.Windows.Forms.TextBox()
        Me.TabBill = New System.Windows.Forms.TabControl()
        Me.Tabpg1 = New System.Windows.Forms.TabPage()
        Me.TabPg2 = New System.Windows.Forms.TabPage()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.GridOtherCharges = New AxFPSpreadADO.AxfpSpread()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.LabelTotalAmount = New System.Windows.Forms.Label()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtBillDisc = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDiscAmt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDutyAmt = New System.Windows.Forms.TextBox()
        Me.LabelVATAmount = New System.Windows.Forms.Label()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.cmbRoundOff = New System.Windows.Forms.ComboBox()
        Me.txtRoundOff = New System.Windows.Forms.TextBox()
        Me.LabelNetAmount = New System.Windows.Forms.Label()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.lblBillDisc = New System.Windows.Forms.Label()
        Me.TxtOtherChargeAct = New System.Windows.Forms.TextBox()
        Me.GroupBoxTermsConditions = New System.Windows.Forms.GroupBox()
        Me.LabelPayment = New System.Windows.Forms.Label()
        Me.TextBoxPayment = New System.Windows.Forms.ComboBox()
        Me.LabelDelivery = New System.Windows.Forms.Label()
        Me.TextBoxDelivery = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBoxTax = New System.Windows.Forms.TextBox()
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
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.PanelForCreditAccess.SuspendLayout()
        Me.GroupBoxHeader.SuspendLayout()
        Me.GrpQuoType.SuspendLayout()
        Me.TabBill.SuspendLayout()
        Me.Tabpg1.SuspendLayout()
        Me.TabPg2.SuspendLayout()
        Me.GroupBoxTermsConditions.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1250, 45)
        Me.PanelHeader.TabIndex = 0
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11})
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 42)
        Me.tbrGeneral.TabIndex = 0
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.Location = New System.Drawing.Point(1010, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(230, 28)
        Me.LabelCaption.TabIndex = 1
        Me.LabelCaption.Text = "Proforma Invoice"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelBody
        '
        Me.PanelBody.Controls.Add(Me.PanelForCreditAccess)
        Me.PanelBody.Controls.Add(Me.GroupBoxHeader)
        Me.PanelBody.Controls.Add(Me.TabBill)
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.txtTotalQty)
        Me.PanelBody.Controls.Add(Me.LabelTotalAmount)
        Me.PanelBody.Controls.Add(Me.TextBoxTotalAmount)
        Me.PanelBody.Controls.Add(Me.Label24)
        Me.PanelBody.Controls.Add(Me.txtBillDisc)
        Me.PanelBody.Controls.Add(Me.Label7)
        Me.PanelBody.Controls.Add(Me.txtDiscAmt)
        Me.PanelBody.Controls.Add(Me.Label9)
        Me.PanelBody.Controls.Add(Me.txtDutyAmt)
        Me.PanelBody.Controls.Add(Me.LabelVATAmount)
        Me.PanelBody.Controls.Add(Me.txtCGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label10)
        Me.PanelBody.Controls.Add(Me.txtSGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label13)
        Me.PanelBody.Controls.Add(Me.txtIGSTAmt)
        Me.PanelBody.Controls.Add(Me.Label11)
        Me.PanelBody.Controls.Add(Me.TxtOtherCharge)
        Me.PanelBody.Controls.Add(Me.Label16)
        Me.PanelBody.Controls.Add(Me.CheckBoxRoundoff)
        Me.PanelBody.Controls.Add(Me.cmbRoundOff)
        Me.PanelBody.Controls.Add(Me.txtRoundOff)
        Me.PanelBody.Controls.Add(Me.LabelNetAmount)
        Me.PanelBody.Controls.Add(Me.TextBoxNetAmount)
        Me.PanelBody.Controls.Add(Me.lblBillDisc)
        Me.PanelBody.Controls.Add(Me.TxtOtherChargeAct)
        Me.PanelBody.Controls.Add(Me.GroupBoxTermsConditions)
        Me.PanelBody.Location = New System.Drawing.Point(0, 45)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1250, 560)
        Me.PanelBody.TabIndex = 1
        '
        'PanelForCreditAccess
        '
        Me.PanelForCreditAccess.Controls.Add(Me.Label59)
        Me.PanelForCreditAccess.Controls.Add(Me.TextBoxUserPsw)
        Me.PanelForCreditAccess.Controls.Add(Me.ButtonCreditAccess)
        Me.PanelForCreditAccess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelForCreditAccess.Location = New System.Drawing.Point(450, 220)
        Me.PanelForCreditAccess.Name = "PanelForCreditAccess"
        Me.PanelForCreditAccess.Size = New System.Drawing.Size(330, 90)
        Me.PanelForCreditAccess.TabIndex = 0
        Me.PanelForCreditAccess.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(10, 12)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(300, 18)
        Me.Label59.TabIndex = 0
        Me.Label59.Text = "Credit Access Password"
        '
        'TextBoxUserPsw
        '
        Me.TextBoxUserPsw.Location = New System.Drawing.Point(10, 38)
        Me.TextBoxUserPsw.Name = "TextBoxUserPsw"
        Me.TextBoxUserPsw.PasswordChar = "*"c
        Me.TextBoxUserPsw.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxUserPsw.TabIndex = 1
        '
        'ButtonCreditAccess
        '
        Me.ButtonCreditAccess.Location = New System.Drawing.Point(220, 36)
        Me.ButtonCreditAccess.Name = "ButtonCreditAccess"
        Me.ButtonCreditAccess.Size = New System.Drawing.Size(90, 25)
        Me.ButtonCreditAccess.TabIndex = 2
        Me.ButtonCreditAccess.Text = "OK"
        '
        'GroupBoxHeader
        '
        Me.GroupBoxHeader.Controls.Add(Me.LabelQuotationNo)
        Me.GroupBoxHeader.Controls.Add(Me.TextboxQuotationNo)
        Me.GroupBoxHeader.Controls.Add(Me.LabelDate)
        Me.GroupBoxHeader.Controls.Add(Me.DateTimePickerQuotationDate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelContactPerson)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxBranch)
        Me.GroupBoxHeader.Controls.Add(Me.Label22)
        Me.GroupBoxHeader.Controls.Add(Me.ComboBoxInvoice)
        Me.GroupBoxHeader.Controls.Add(Me.LabelCustomerName)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCustomerName)
        Me.GroupBoxHeader.Controls.Add(Me.Label5)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxCustomerCode)
        Me.GroupBoxHeader.Controls.Add(Me.Label27)
        Me.GroupBoxHeader.Controls.Add(Me.TextCusBranch)
        Me.GroupBoxHeader.Controls.Add(Me.LblDepart)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxDepart)
        Me.GroupBoxHeader.Controls.Add(Me.LabelSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxSalesMan)
        Me.GroupBoxHeader.Controls.Add(Me.LblCompSalesman)
        Me.GroupBoxHeader.Controls.Add(Me.lblCurrency)
        Me.GroupBoxHeader.Controls.Add(Me.txtCurrency)
        Me.GroupBoxHeader.Controls.Add(Me.Label4)
        Me.GroupBoxHeader.Controls.Add(Me.txtExRate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelBank)
        Me.GroupBoxHeader.Controls.Add(Me.TxtBank)
        Me.GroupBoxHeader.Controls.Add(Me.Label23)
        Me.GroupBoxHeader.Controls.Add(Me.TxtWarehouse)
        Me.GroupBoxHeader.Controls.Add(Me.lblOrderNo)
        Me.GroupBoxHeader.Controls.Add(Me.txtLPONo)
        Me.GroupBoxHeader.Controls.Add(Me.LabelRefDate)
        Me.GroupBoxHeader.Controls.Add(Me.DtpLpo)
        Me.GroupBoxHeader.Controls.Add(Me.LabelRefNo)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxRefNo)
        Me.GroupBoxHeader.Controls.Add(Me.LabelRemarks)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxRemarks)
        Me.GroupBoxHeader.Controls.Add(Me.Label21)
        Me.GroupBoxHeader.Controls.Add(Me.CmbPaymentMode)
        Me.GroupBoxHeader.Controls.Add(Me.Lbpaymentdetails)
        Me.GroupBoxHeader.Controls.Add(Me.TxtPaymentDetails)
        Me.GroupBoxHeader.Controls.Add(Me.LblPaydetails)
        Me.GroupBoxHeader.Controls.Add(Me.Label36)
        Me.GroupBoxHeader.Controls.Add(Me.CmbState)
        Me.GroupBoxHeader.Controls.Add(Me.GrpQuoType)
        Me.GroupBoxHeader.Controls.Add(Me.CBFromQuotation)
        Me.GroupBoxHeader.Controls.Add(Me.ChckboxIgstapplicable)
        Me.GroupBoxHeader.Controls.Add(Me.txtStateCode)
        Me.GroupBoxHeader.Controls.Add(Me.txtRegType)
        Me.GroupBoxHeader.Controls.Add(Me.CheckBoxApporve)
        Me.GroupBoxHeader.Controls.Add(Me.DateTimePickerApproveDate)
        Me.GroupBoxHeader.Controls.Add(Me.LabelApproveBy)
        Me.GroupBoxHeader.Controls.Add(Me.TextBoxApproveBy)
        Me.GroupBoxHeader.Location = New System.Drawing.Point(3, 0)
        Me.GroupBoxHeader.Name = "GroupBoxHeader"
        Me.GroupBoxHeader.Size = New System.Drawing.Size(1243, 215)
        Me.GroupBoxHeader.TabIndex = 1
        '
        'LabelQuotationNo
        '
        Me.LabelQuotationNo.Location = New System.Drawing.Point(8, 19)
        Me.LabelQuotationNo.Name = "LabelQuotationNo"
        Me.LabelQuotationNo.Size = New System.Drawing.Size(98, 17)
        Me.LabelQuotationNo.TabIndex = 0
        Me.LabelQuotationNo.Text = "Invoice No"
        '
        'TextboxQuotationNo
        '
        Me.TextboxQuotationNo.Location = New System.Drawing.Point(108, 16)
        Me.TextboxQuotationNo.MaxLength = 50
        Me.TextboxQuotationNo.Name = "TextboxQuotationNo"
        Me.TextboxQuotationNo.Size = New System.Drawing.Size(200, 21)
        Me.TextboxQuotationNo.TabIndex = 1
        '
        'LabelDate
        '
        Me.LabelDate.Location = New System.Drawing.Point(318, 19)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(98, 17)
        Me.LabelDate.TabIndex = 2
        Me.LabelDate.Text = "Invoice Date"
        '
        'DateTimePickerQuotationDate
        '
        Me.DateTimePickerQuotationDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerQuotationDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerQuotationDate.Location = New System.Drawing.Point(418, 16)
        Me.DateTimePickerQuotationDate.Name = "DateTimePickerQuotationDate"
        Me.DateTimePickerQuotationDate.Size = New System.Drawing.Size(200, 21)
        Me.DateTimePickerQuotationDate.TabIndex = 3
        '
        'LabelContactPerson
        '
        Me.LabelContactPerson.Location = New System.Drawing.Point(628, 19)
        Me.LabelContactPerson.Name = "LabelContactPerson"
        Me.LabelContactPerson.Size = New System.Drawing.Size(98, 17)
        Me.LabelContactPerson.TabIndex = 4
        Me.LabelContactPerson.Text = "Branch"
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBranch.Enabled = False
        Me.TextBoxBranch.Location = New System.Drawing.Point(728, 16)
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.ReadOnly = True
        Me.TextBoxBranch.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxBranch.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(938, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, 17)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Invoice Type"
        '
        'ComboBoxInvoice
        '
        Me.ComboBoxInvoice.Items.AddRange(New Object() {"General", "From Delivery Challan"})
        Me.ComboBoxInvoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInvoice.Location = New System.Drawing.Point(1038, 16)
        Me.ComboBoxInvoice.Name = "ComboBoxInvoice"
        Me.ComboBoxInvoice.Size = New System.Drawing.Size(200, 21)
        Me.ComboBoxInvoice.TabIndex = 7
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.Location = New System.Drawing.Point(8, 47)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(98, 17)
        Me.LabelCustomerName.TabIndex = 8
        Me.LabelCustomerName.Text = "Ledger"
        '
        'TextBoxCustomerName
        '
        Me.TextBoxCustomerName.Location = New System.Drawing.Point(108, 44)
        Me.TextBoxCustomerName.MaxLength = 100
        Me.TextBoxCustomerName.Name = "TextBoxCustomerName"
        Me.TextBoxCustomerName.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxCustomerName.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(318, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Ledger Code"
        '
        'TextBoxCustomerCode
        '
        Me.TextBoxCustomerCode.Enabled = False
        Me.TextBoxCustomerCode.Location = New System.Drawing.Point(418, 44)
        Me.TextBoxCustomerCode.Name = "TextBoxCustomerCode"
        Me.TextBoxCustomerCode.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxCustomerCode.TabIndex = 11
        Me.TextBoxCustomerCode.TabStop = False
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(628, 47)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(98, 17)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Customer Branch"
        '
        'TextCusBranch
        '
        Me.TextCusBranch.Location = New System.Drawing.Point(728, 44)
        Me.TextCusBranch.Name = "TextCusBranch"
        Me.TextCusBranch.Size = New System.Drawing.Size(200, 21)
        Me.TextCusBranch.TabIndex = 13
        '
        'LblDepart
        '
        Me.LblDepart.Location = New System.Drawing.Point(938, 47)
        Me.LblDepart.Name = "LblDepart"
        Me.LblDepart.Size = New System.Drawing.Size(98, 17)
        Me.LblDepart.TabIndex = 14
        Me.LblDepart.Text = "Department"
        '
        'TextBoxDepart
        '
        Me.TextBoxDepart.Location = New System.Drawing.Point(1038, 44)
        Me.TextBoxDepart.Name = "TextBoxDepart"
        Me.TextBoxDepart.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxDepart.TabIndex = 15
        '
        'LabelSalesMan
        '
        Me.LabelSalesMan.Location = New System.Drawing.Point(8, 75)
        Me.LabelSalesMan.Name = "LabelSalesMan"
        Me.LabelSalesMan.Size = New System.Drawing.Size(98, 17)
        Me.LabelSalesMan.TabIndex = 16
        Me.LabelSalesMan.Text = "Sales Man"
        '
        'TextBoxSalesMan
        '
        Me.TextBoxSalesMan.Location = New System.Drawing.Point(108, 72)
        Me.TextBoxSalesMan.Name = "TextBoxSalesMan"
        Me.TextBoxSalesMan.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxSalesMan.TabIndex = 17
        '
        'LblCompSalesman
        '
        Me.LblCompSalesman.Location = New System.Drawing.Point(310, 75)
        Me.LblCompSalesman.Name = "LblCompSalesman"
        Me.LblCompSalesman.Size = New System.Drawing.Size(10, 17)
        Me.LblCompSalesman.TabIndex = 18
        Me.LblCompSalesman.Text = "*"
        '
        'lblCurrency
        '
        Me.lblCurrency.Location = New System.Drawing.Point(318, 75)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(98, 17)
        Me.lblCurrency.TabIndex = 19
        Me.lblCurrency.Text = "Currency"
        '
        'txtCurrency
        '
        Me.txtCurrency.Enabled = False
        Me.txtCurrency.Location = New System.Drawing.Point(418, 72)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(200, 21)
        Me.txtCurrency.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(628, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Ex. Rate"
        '
        'txtExRate
        '
        Me.txtExRate.Enabled = False
        Me.txtExRate.Location = New System.Drawing.Point(728, 72)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(200, 21)
        Me.txtExRate.TabIndex = 22
        '
        'LabelBank
        '
        Me.LabelBank.Location = New System.Drawing.Point(938, 75)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(98, 17)
        Me.LabelBank.TabIndex = 23
        Me.LabelBank.Text = "Bank"
        '
        'TxtBank
        '
        Me.TxtBank.Location = New System.Drawing.Point(1038, 72)
        Me.TxtBank.Name = "TxtBank"
        Me.TxtBank.Size = New System.Drawing.Size(200, 21)
        Me.TxtBank.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 103)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(98, 17)
        Me.Label23.TabIndex = 25
        Me.Label23.Text = "Warehouse"
        '
        'TxtWarehouse
        '
        Me.TxtWarehouse.Location = New System.Drawing.Point(108, 100)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(200, 21)
        Me.TxtWarehouse.TabIndex = 26
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Location = New System.Drawing.Point(318, 103)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(98, 17)
        Me.lblOrderNo.TabIndex = 27
        Me.lblOrderNo.Text = "LPO No"
        '
        'txtLPONo
        '
        Me.txtLPONo.Location = New System.Drawing.Point(418, 100)
        Me.txtLPONo.Name = "txtLPONo"
        Me.txtLPONo.Size = New System.Drawing.Size(200, 21)
        Me.txtLPONo.TabIndex = 28
        '
        'LabelRefDate
        '
        Me.LabelRefDate.Location = New System.Drawing.Point(628, 103)
        Me.LabelRefDate.Name = "LabelRefDate"
        Me.LabelRefDate.Size = New System.Drawing.Size(98, 17)
        Me.LabelRefDate.TabIndex = 29
        Me.LabelRefDate.Text = "LPO Date"
        '
        'DtpLpo
        '
        Me.DtpLpo.CustomFormat = "dd/MM/yyyy"
        Me.DtpLpo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpLpo.Location = New System.Drawing.Point(728, 100)
        Me.DtpLpo.Name = "DtpLpo"
        Me.DtpLpo.Size = New System.Drawing.Size(200, 21)
        Me.DtpLpo.TabIndex = 30
        '
        'LabelRefNo
        '
        Me.LabelRefNo.Location = New System.Drawing.Point(938, 103)
        Me.LabelRefNo.Name = "LabelRefNo"
        Me.LabelRefNo.Size = New System.Drawing.Size(98, 17)
        Me.LabelRefNo.TabIndex = 31
        Me.LabelRefNo.Text = "Reference"
        '
        'TextBoxRefNo
        '
        Me.TextBoxRefNo.Location = New System.Drawing.Point(1038, 100)
        Me.TextBoxRefNo.Name = "TextBoxRefNo"
        Me.TextBoxRefNo.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxRefNo.TabIndex = 32
        '
        'LabelRemarks
        '
        Me.LabelRemarks.Location = New System.Drawing.Point(8, 131)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(98, 17)
        Me.LabelRemarks.TabIndex = 33
        Me.LabelRemarks.Text = "Subject"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.Location = New System.Drawing.Point(108, 128)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxRemarks.TabIndex = 34
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(318, 131)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(98, 17)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "Pay Mode"
        '
        'CmbPaymentMode
        '
        Me.CmbPaymentMode.Items.AddRange(New Object() {"Cash", "NEFT/IMPS/RTGS", "Cheque", "Credit"})
        Me.CmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPaymentMode.Location = New System.Drawing.Point(418, 128)
        Me.CmbPaymentMode.Name = "CmbPaymentMode"
        Me.CmbPaymentMode.Size = New System.Drawing.Size(200, 21)
        Me.CmbPaymentMode.TabIndex = 36
        '
        'Lbpaymentdetails
        '
        Me.Lbpaymentdetails.Location = New System.Drawing.Point(628, 131)
        Me.Lbpaymentdetails.Name = "Lbpaymentdetails"
        Me.Lbpaymentdetails.Size = New System.Drawing.Size(98, 17)
        Me.Lbpaymentdetails.TabIndex = 37
        Me.Lbpaymentdetails.Text = "Payment Details"
        Me.Lbpaymentdetails.Visible = False
        '
        'TxtPaymentDetails
        '
        Me.TxtPaymentDetails.Location = New System.Drawing.Point(728, 128)
        Me.TxtPaymentDetails.Name = "TxtPaymentDetails"
        Me.TxtPaymentDetails.Size = New System.Drawing.Size(200, 21)
        Me.TxtPaymentDetails.TabIndex = 38
        Me.TxtPaymentDetails.Visible = False
        '
        'LblPaydetails
        '
        Me.LblPaydetails.Location = New System.Drawing.Point(930, 131)
        Me.LblPaydetails.Name = "LblPaydetails"
        Me.LblPaydetails.Size = New System.Drawing.Size(10, 17)
        Me.LblPaydetails.TabIndex = 39
        Me.LblPaydetails.Text = "*"
        Me.LblPaydetails.Visible = False
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(938, 131)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(98, 17)
        Me.Label36.TabIndex = 40
        Me.Label36.Text = "Place of Supply"
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.Location = New System.Drawing.Point(1038, 128)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(200, 21)
        Me.CmbState.TabIndex = 41
        '
        'GrpQuoType
        '
        Me.GrpQuoType.Controls.Add(Me.RbtLocal)
        Me.GrpQuoType.Controls.Add(Me.RbtExport)
        Me.GrpQuoType.Location = New System.Drawing.Point(8, 150)
        Me.GrpQuoType.Name = "GrpQuoType"
        Me.GrpQuoType.Size = New System.Drawing.Size(300, 34)
        Me.GrpQuoType.TabIndex = 42
        Me.GrpQuoType.Text = "Local / Export"
        '
        'RbtLocal
        '
        Me.RbtLocal.Checked = True
        Me.RbtLocal.Location = New System.Drawing.Point(8, 13)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(70, 17)
        Me.RbtLocal.TabIndex = 0
        Me.RbtLocal.Text = "Local"
        '
        'RbtExport
        '
        Me.RbtExport.Location = New System.Drawing.Point(90, 13)
        Me.RbtExport.Name = "RbtExport"
        Me.RbtExport.Size = New System.Drawing.Size(70, 17)
        Me.RbtExport.TabIndex = 1
        Me.RbtExport.Text = "Export"
        '
        'CBFromQuotation
        '
        Me.CBFromQuotation.Location = New System.Drawing.Point(318, 156)
        Me.CBFromQuotation.Name = "CBFromQuotation"
        Me.CBFromQuotation.Size = New System.Drawing.Size(300, 20)
        Me.CBFromQuotation.TabIndex = 43
        Me.CBFromQuotation.Text = "Get Product from Quotation"
        '
        'ChckboxIgstapplicable
        '
        Me.ChckboxIgstapplicable.Location = New System.Drawing.Point(628, 156)
        Me.ChckboxIgstapplicable.Name = "ChckboxIgstapplicable"
        Me.ChckboxIgstapplicable.Size = New System.Drawing.Size(200, 20)
        Me.ChckboxIgstapplicable.TabIndex = 44
        Me.ChckboxIgstapplicable.Text = "IGST Applicable"
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.Location = New System.Drawing.Point(1038, 156)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.ReadOnly = True
        Me.txtStateCode.Size = New System.Drawing.Size(60, 21)
        Me.txtStateCode.TabIndex = 45
        '
        'txtRegType
        '
        Me.txtRegType.BackColor = System.Drawing.SystemColors.Info
        Me.txtRegType.Location = New System.Drawing.Point(1108, 156)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.ReadOnly = True
        Me.txtRegType.Size = New System.Drawing.Size(130, 21)
        Me.txtRegType.TabIndex = 46
        '
        'CheckBoxApporve
        '
        Me.CheckBoxApporve.Location = New System.Drawing.Point(8, 184)
        Me.CheckBoxApporve.Name = "CheckBoxApporve"
        Me.CheckBoxApporve.Size = New System.Drawing.Size(200, 20)
        Me.CheckBoxApporve.TabIndex = 47
        Me.CheckBoxApporve.Text = "Approve && Date"
        '
        'DateTimePickerApproveDate
        '
        Me.DateTimePickerApproveDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerApproveDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerApproveDate.Location = New System.Drawing.Point(418, 184)
        Me.DateTimePickerApproveDate.Name = "DateTimePickerApproveDate"
        Me.DateTimePickerApproveDate.Size = New System.Drawing.Size(200, 21)
        Me.DateTimePickerApproveDate.TabIndex = 48
        '
        'LabelApproveBy
        '
        Me.LabelApproveBy.Location = New System.Drawing.Point(628, 187)
        Me.LabelApproveBy.Name = "LabelApproveBy"
        Me.LabelApproveBy.Size = New System.Drawing.Size(98, 17)
        Me.LabelApproveBy.TabIndex = 49
        Me.LabelApproveBy.Text = "Approved By"
        '
        'TextBoxApproveBy
        '
        Me.TextBoxApproveBy.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxApproveBy.Location = New System.Drawing.Point(728, 184)
        Me.TextBoxApproveBy.Name = "TextBoxApproveBy"
        Me.TextBoxApproveBy.ReadOnly = True
        Me.TextBoxApproveBy.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxApproveBy.TabIndex = 50
        '
        'TabBill
        '
        Me.TabBill.Controls.Add(Me.Tabpg1)
        Me.TabBill.Controls.Add(Me.TabPg2)
        Me.TabBill.Location = New System.Drawing.Point(3, 220)
        Me.TabBill.Name = "TabBill"
        Me.TabBill.Size = New System.Drawing.Size(1243, 235)
        Me.TabBill.TabIndex = 2
        '
        'Tabpg1
        '
        Me.Tabpg1.Controls.Add(Me.GridDetails)
        Me.Tabpg1.Location = New System.Drawing.Point(4, 22)
        Me.Tabpg1.Name = "Tabpg1"
        Me.Tabpg1.Size = New System.Drawing.Size(1235, 209)
        Me.Tabpg1.TabIndex = 0
        Me.Tabpg1.Text = "Product Details"
        '
        'TabPg2
        '
        Me.TabPg2.Controls.Add(Me.GridOtherCharges)
        Me.TabPg2.Location = New System.Drawing.Point(4, 22)
        Me.TabPg2.Name = "TabPg2"
        Me.TabPg2.Size = New System.Drawing.Size(1235, 209)
        Me.TabPg2.TabIndex = 1
        Me.TabPg2.Text = "Other Charges"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(0, 0)
        Me.GridDetails.MaxCols = 25
        Me.GridDetails.MaxRows = 1
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(1233, 207)
        Me.GridDetails.TabIndex = 0
        '
        'GridOtherCharges
        '
        Me.GridOtherCharges.DataSource = Nothing
        Me.GridOtherCharges.Location = New System.Drawing.Point(2, 2)
        Me.GridOtherCharges.MaxCols = 3
        Me.GridOtherCharges.MaxRows = 4
        Me.GridOtherCharges.Name = "GridOtherCharges"
        Me.GridOtherCharges.Size = New System.Drawing.Size(500, 200)
        Me.GridOtherCharges.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 460)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Total Quantity"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.Location = New System.Drawing.Point(3, 478)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.ReadOnly = True
        Me.txtTotalQty.Size = New System.Drawing.Size(108, 21)
        Me.txtTotalQty.TabIndex = 4
        '
        'LabelTotalAmount
        '
        Me.LabelTotalAmount.Location = New System.Drawing.Point(116, 460)
        Me.LabelTotalAmount.Name = "LabelTotalAmount"
        Me.LabelTotalAmount.Size = New System.Drawing.Size(108, 17)
        Me.LabelTotalAmount.TabIndex = 5
        Me.LabelTotalAmount.Text = "Total Amount"
        '
        'TextBoxTotalAmount
        '
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(116, 478)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.ReadOnly = True
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(108, 21)
        Me.TextBoxTotalAmount.TabIndex = 6
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(229, 460)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 17)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Bill Disc"
        '
        'txtBillDisc
        '
        Me.txtBillDisc.Location = New System.Drawing.Point(229, 478)
        Me.txtBillDisc.Name = "txtBillDisc"
        Me.txtBillDisc.Size = New System.Drawing.Size(108, 21)
        Me.txtBillDisc.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(342, 460)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(108, 17)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Discount"
        '
        'txtDiscAmt
        '
        Me.txtDiscAmt.Location = New System.Drawing.Point(342, 478)
        Me.txtDiscAmt.Name = "txtDiscAmt"
        Me.txtDiscAmt.ReadOnly = True
        Me.txtDiscAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtDiscAmt.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(455, 460)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 17)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Cess"
        '
        'txtDutyAmt
        '
        Me.txtDutyAmt.Location = New System.Drawing.Point(455, 478)
        Me.txtDutyAmt.Name = "txtDutyAmt"
        Me.txtDutyAmt.ReadOnly = True
        Me.txtDutyAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtDutyAmt.TabIndex = 12
        '
        'LabelVATAmount
        '
        Me.LabelVATAmount.Location = New System.Drawing.Point(568, 460)
        Me.LabelVATAmount.Name = "LabelVATAmount"
        Me.LabelVATAmount.Size = New System.Drawing.Size(108, 17)
        Me.LabelVATAmount.TabIndex = 13
        Me.LabelVATAmount.Text = "CGST"
        '
        'txtCGSTAmt
        '
        Me.txtCGSTAmt.Location = New System.Drawing.Point(568, 478)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.ReadOnly = True
        Me.txtCGSTAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtCGSTAmt.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(681, 460)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 17)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "SGST"
        '
        'txtSGSTAmt
        '
        Me.txtSGSTAmt.Location = New System.Drawing.Point(681, 478)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.ReadOnly = True
        Me.txtSGSTAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtSGSTAmt.TabIndex = 16
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(794, 460)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 17)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "IGST"
        '
        'txtIGSTAmt
        '
        Me.txtIGSTAmt.Location = New System.Drawing.Point(794, 478)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.ReadOnly = True
        Me.txtIGSTAmt.Size = New System.Drawing.Size(108, 21)
        Me.txtIGSTAmt.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(907, 460)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 17)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Other Charges"
        '
        'TxtOtherCharge
        '
        Me.TxtOtherCharge.Location = New System.Drawing.Point(907, 478)
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.ReadOnly = True
        Me.TxtOtherCharge.Size = New System.Drawing.Size(108, 21)
        Me.TxtOtherCharge.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(1020, 460)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(108, 17)
        Me.Label16.TabIndex = 21
        Me.Label16.Text = "Round Off"
        '
        'CheckBoxRoundoff
        '
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(1020, 480)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxRoundoff.TabIndex = 22
        '
        'cmbRoundOff
        '
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        Me.cmbRoundOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRoundOff.Location = New System.Drawing.Point(1037, 478)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(38, 21)
        Me.cmbRoundOff.TabIndex = 23
        '
        'txtRoundOff
        '
        Me.txtRoundOff.Location = New System.Drawing.Point(1077, 478)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(52, 21)
        Me.txtRoundOff.TabIndex = 24
        '
        'LabelNetAmount
        '
        Me.LabelNetAmount.Location = New System.Drawing.Point(1133, 460)
        Me.LabelNetAmount.Name = "LabelNetAmount"
        Me.LabelNetAmount.Size = New System.Drawing.Size(108, 17)
        Me.LabelNetAmount.TabIndex = 25
        Me.LabelNetAmount.Text = "Net Amount"
        '
        'TextBoxNetAmount
        '
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(1133, 478)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.ReadOnly = True
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(108, 21)
        Me.TextBoxNetAmount.TabIndex = 26
        '
        'lblBillDisc
        '
        Me.lblBillDisc.Location = New System.Drawing.Point(229, 501)
        Me.lblBillDisc.Name = "lblBillDisc"
        Me.lblBillDisc.Size = New System.Drawing.Size(108, 17)
        Me.lblBillDisc.TabIndex = 27
        Me.lblBillDisc.Text = ""
        '
        'TxtOtherChargeAct
        '
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(907, 501)
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.ReadOnly = True
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(108, 17)
        Me.TxtOtherChargeAct.TabIndex = 28
        Me.TxtOtherChargeAct.Visible = False
        '
        'GroupBoxTermsConditions
        '
        Me.GroupBoxTermsConditions.Controls.Add(Me.LabelPayment)
        Me.GroupBoxTermsConditions.Controls.Add(Me.TextBoxPayment)
        Me.GroupBoxTermsConditions.Controls.Add(Me.LabelDelivery)
        Me.GroupBoxTermsConditions.Controls.Add(Me.TextBoxDelivery)
        Me.GroupBoxTermsConditions.Controls.Add(Me.Label12)
        Me.GroupBoxTermsConditions.Controls.Add(Me.TextBoxTax)
        Me.GroupBoxTermsConditions.Location = New System.Drawing.Point(3, 518)
        Me.GroupBoxTermsConditions.Name = "GroupBoxTermsConditions"
        Me.GroupBoxTermsConditions.Size = New System.Drawing.Size(1243, 40)
        Me.GroupBoxTermsConditions.TabIndex = 29
        Me.GroupBoxTermsConditions.Text = "Terms && Conditions"
        '
        'LabelPayment
        '
        Me.LabelPayment.Location = New System.Drawing.Point(8, 17)
        Me.LabelPayment.Name = "LabelPayment"
        Me.LabelPayment.Size = New System.Drawing.Size(98, 17)
        Me.LabelPayment.TabIndex = 0
        Me.LabelPayment.Text = "Pay Term's"
        '
        'TextBoxPayment
        '
        Me.TextBoxPayment.Location = New System.Drawing.Point(108, 14)
        Me.TextBoxPayment.Name = "TextBoxPayment"
        Me.TextBoxPayment.Size = New System.Drawing.Size(290, 21)
        Me.TextBoxPayment.TabIndex = 1
        '
        'LabelDelivery
        '
        Me.LabelDelivery.Location = New System.Drawing.Point(418, 17)
        Me.LabelDelivery.Name = "LabelDelivery"
        Me.LabelDelivery.Size = New System.Drawing.Size(98, 17)
        Me.LabelDelivery.TabIndex = 2
        Me.LabelDelivery.Text = "Delivery Term's"
        '
        'TextBoxDelivery
        '
        Me.TextBoxDelivery.Location = New System.Drawing.Point(518, 14)
        Me.TextBoxDelivery.Name = "TextBoxDelivery"
        Me.TextBoxDelivery.Size = New System.Drawing.Size(290, 21)
        Me.TextBoxDelivery.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(828, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 17)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Tax"
        '
        'TextBoxTax
        '
        Me.TextBoxTax.Location = New System.Drawing.Point(928, 14)
        Me.TextBoxTax.Name = "TextBoxTax"
        Me.TextBoxTax.Size = New System.Drawing.Size(290, 21)
        Me.TextBoxTax.TabIndex = 5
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
        'FormProformaInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1250, 605)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.KeyPreview = True
        Me.Name = "FormProformaInvoice"
        Me.Text = "Proforma Invoice"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTermsConditions.ResumeLayout(False)
        Me.GroupBoxTermsConditions.PerformLayout()
        Me.TabPg2.ResumeLayout(False)
        Me.TabPg2.PerformLayout()
        Me.Tabpg1.ResumeLayout(False)
        Me.Tabpg1.PerformLayout()
        Me.TabBill.ResumeLayout(False)
        Me.GrpQuoType.ResumeLayout(False)
        Me.GrpQuoType.PerformLayout()
        Me.GroupBoxHeader.ResumeLayout(False)
        Me.GroupBoxHeader.PerformLayout()
        Me.PanelForCreditAccess.ResumeLayout(False)
        Me.PanelForCreditAccess.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
