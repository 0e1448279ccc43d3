Namespace ELMEVEX
Partial Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.DateTimePickerPoDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerDeliveryDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxcustporef = New System.Windows.Forms.TextBox()
        Me.Datecustporef = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxSalesMan = New System.Windows.Forms.TextBox()
        Me.TextBoxCBranch = New System.Windows.Forms.TextBox()
        Me.CheckBoxApporve = New System.Windows.Forms.CheckBox()
        Me.DateTimePickerApproveDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxRemark = New System.Windows.Forms.TextBox()
        Me.txtSalesOrderNo = New System.Windows.Forms.TextBox()
        Me.TextBoxSupplierCode = New System.Windows.Forms.TextBox()
        Me.TextBoxSupplierName = New System.Windows.Forms.TextBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.DateTimePickerRefDate = New System.Windows.Forms.DateTimePicker()
        Me.ChkItemFromQuotation = New System.Windows.Forms.CheckBox()
        Me.ChckboxIgstapplicable = New System.Windows.Forms.CheckBox()
        Me.GrpSOType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtExport = New System.Windows.Forms.RadioButton()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxDiscount = New System.Windows.Forms.TextBox()
        Me.txtBillDisc = New System.Windows.Forms.TextBox()
        Me.txtDutyAmt = New System.Windows.Forms.TextBox()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.cmbRoundOff = New System.Windows.Forms.ComboBox()
        Me.txtRoundOff = New System.Windows.Forms.TextBox()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.PanelinvoiceRate = New System.Windows.Forms.Panel()
        Me.PanelInvoice1 = New System.Windows.Forms.Panel()
        Me.Labelinvoice11 = New System.Windows.Forms.Label()
        Me.Labelinvoice13 = New System.Windows.Forms.Label()
        Me.PanelInvoice2 = New System.Windows.Forms.Panel()
        Me.Labelinvoice21 = New System.Windows.Forms.Label()
        Me.Labelinvoice23 = New System.Windows.Forms.Label()
        Me.PanelInvoice3 = New System.Windows.Forms.Panel()
        Me.Labelinvoice31 = New System.Windows.Forms.Label()
        Me.Labelinvoice33 = New System.Windows.Forms.Label()
        Me.PanelInvoice4 = New System.Windows.Forms.Panel()
        Me.Labelinvoice41 = New System.Windows.Forms.Label()
        Me.Labelinvoice43 = New System.Windows.Forms.Label()
        Me.GrpSOType.SuspendLayout()
        Me.PanelinvoiceRate.SuspendLayout()
        Me.PanelInvoice1.SuspendLayout()
        Me.PanelInvoice2.SuspendLayout()
        Me.PanelInvoice3.SuspendLayout()
        Me.PanelInvoice4.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 41)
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
        Me.ToolBarButton10.Text = "Print"
        'DateTimePickerPoDate
        Me.DateTimePickerPoDate.Location = New System.Drawing.Point(12, 47)
        Me.DateTimePickerPoDate.Name = "DateTimePickerPoDate"
        Me.DateTimePickerPoDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerPoDate.TabIndex = 40
        Me.DateTimePickerPoDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'DateTimePickerDeliveryDate
        Me.DateTimePickerDeliveryDate.Location = New System.Drawing.Point(128, 47)
        Me.DateTimePickerDeliveryDate.Name = "DateTimePickerDeliveryDate"
        Me.DateTimePickerDeliveryDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerDeliveryDate.TabIndex = 41
        Me.DateTimePickerDeliveryDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxcustporef
        Me.TextBoxcustporef.Location = New System.Drawing.Point(244, 47)
        Me.TextBoxcustporef.Name = "TextBoxcustporef"
        Me.TextBoxcustporef.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxcustporef.TabIndex = 42
        'Datecustporef
        Me.Datecustporef.Location = New System.Drawing.Point(350, 47)
        Me.Datecustporef.Name = "Datecustporef"
        Me.Datecustporef.Size = New System.Drawing.Size(110, 21)
        Me.Datecustporef.TabIndex = 43
        Me.Datecustporef.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxSalesMan
        Me.TextBoxSalesMan.Location = New System.Drawing.Point(466, 47)
        Me.TextBoxSalesMan.Name = "TextBoxSalesMan"
        Me.TextBoxSalesMan.Size = New System.Drawing.Size(120, 21)
        Me.TextBoxSalesMan.TabIndex = 44
        'TextBoxCBranch
        Me.TextBoxCBranch.Location = New System.Drawing.Point(592, 47)
        Me.TextBoxCBranch.Name = "TextBoxCBranch"
        Me.TextBoxCBranch.Size = New System.Drawing.Size(120, 21)
        Me.TextBoxCBranch.TabIndex = 45
        'CheckBoxApporve
        Me.CheckBoxApporve.Location = New System.Drawing.Point(718, 47)
        Me.CheckBoxApporve.Name = "CheckBoxApporve"
        Me.CheckBoxApporve.Size = New System.Drawing.Size(80, 21)
        Me.CheckBoxApporve.TabIndex = 46
        Me.CheckBoxApporve.Text = "Approve"
        'DateTimePickerApproveDate
        Me.DateTimePickerApproveDate.Location = New System.Drawing.Point(804, 47)
        Me.DateTimePickerApproveDate.Name = "DateTimePickerApproveDate"
        Me.DateTimePickerApproveDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerApproveDate.TabIndex = 47
        Me.DateTimePickerApproveDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxRemark
        Me.TextBoxRemark.Location = New System.Drawing.Point(220, 493)
        Me.TextBoxRemark.Name = "TextBoxRemark"
        Me.TextBoxRemark.Size = New System.Drawing.Size(270, 21)
        Me.TextBoxRemark.TabIndex = 48
        'txtSalesOrderNo
        Me.txtSalesOrderNo.Location = New System.Drawing.Point(12, 87)
        Me.txtSalesOrderNo.Name = "txtSalesOrderNo"
        Me.txtSalesOrderNo.Size = New System.Drawing.Size(90, 21)
        Me.txtSalesOrderNo.TabIndex = 0
        'TextBoxSupplierCode
        Me.TextBoxSupplierCode.Location = New System.Drawing.Point(108, 87)
        Me.TextBoxSupplierCode.Name = "TextBoxSupplierCode"
        Me.TextBoxSupplierCode.Size = New System.Drawing.Size(80, 21)
        Me.TextBoxSupplierCode.TabIndex = 1
        'TextBoxSupplierName
        Me.TextBoxSupplierName.Location = New System.Drawing.Point(194, 87)
        Me.TextBoxSupplierName.Name = "TextBoxSupplierName"
        Me.TextBoxSupplierName.Size = New System.Drawing.Size(260, 21)
        Me.TextBoxSupplierName.TabIndex = 2
        'CmbState
        Me.CmbState.Location = New System.Drawing.Point(460, 87)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(150, 21)
        Me.CmbState.TabIndex = 3
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        'txtStateCode
        Me.txtStateCode.Location = New System.Drawing.Point(616, 87)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(40, 21)
        Me.txtStateCode.TabIndex = 4
        Me.txtStateCode.ReadOnly = True
        'txtRegType
        Me.txtRegType.Location = New System.Drawing.Point(662, 87)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Size = New System.Drawing.Size(100, 21)
        Me.txtRegType.TabIndex = 5
        Me.txtRegType.ReadOnly = True
        'txtCurrency
        Me.txtCurrency.Location = New System.Drawing.Point(768, 87)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(60, 21)
        Me.txtCurrency.TabIndex = 6
        Me.txtCurrency.ReadOnly = True
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(834, 87)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(60, 21)
        Me.txtExRate.TabIndex = 7
        'txtOrderNo
        Me.txtOrderNo.Location = New System.Drawing.Point(12, 115)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(90, 21)
        Me.txtOrderNo.TabIndex = 8
        'DateTimePickerRefDate
        Me.DateTimePickerRefDate.Location = New System.Drawing.Point(108, 115)
        Me.DateTimePickerRefDate.Name = "DateTimePickerRefDate"
        Me.DateTimePickerRefDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerRefDate.TabIndex = 9
        Me.DateTimePickerRefDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'ChkItemFromQuotation
        Me.ChkItemFromQuotation.Location = New System.Drawing.Point(226, 115)
        Me.ChkItemFromQuotation.Name = "ChkItemFromQuotation"
        Me.ChkItemFromQuotation.Size = New System.Drawing.Size(190, 21)
        Me.ChkItemFromQuotation.TabIndex = 10
        Me.ChkItemFromQuotation.Text = "Get Products from Quotation"
        'ChckboxIgstapplicable
        Me.ChckboxIgstapplicable.Location = New System.Drawing.Point(420, 115)
        Me.ChckboxIgstapplicable.Name = "ChckboxIgstapplicable"
        Me.ChckboxIgstapplicable.Size = New System.Drawing.Size(120, 21)
        Me.ChckboxIgstapplicable.TabIndex = 11
        Me.ChckboxIgstapplicable.Text = "IgstApplicable"
        'GrpSOType
        Me.GrpSOType.Controls.Add(Me.RbtLocal)
        Me.GrpSOType.Controls.Add(Me.RbtExport)
        Me.GrpSOType.Location = New System.Drawing.Point(546, 109)
        Me.GrpSOType.Name = "GrpSOType"
        Me.GrpSOType.Size = New System.Drawing.Size(160, 40)
        Me.GrpSOType.TabIndex = 12
        'RbtLocal
        Me.RbtLocal.Location = New System.Drawing.Point(8, 15)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(60, 20)
        Me.RbtLocal.TabIndex = 0
        Me.RbtLocal.Checked = True
        Me.RbtLocal.Text = "Local"
        'RbtExport
        Me.RbtExport.Location = New System.Drawing.Point(76, 15)
        Me.RbtExport.Name = "RbtExport"
        Me.RbtExport.Size = New System.Drawing.Size(70, 20)
        Me.RbtExport.TabIndex = 1
        Me.RbtExport.Text = "Export"
        'GridDetails
        Me.GridDetails.Location = New System.Drawing.Point(12, 155)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(976, 300)
        Me.GridDetails.TabIndex = 13
        Me.GridDetails.MaxCols = 31
        Me.GridDetails.MaxRows = 1
        'TextBoxTotalAmount
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(12, 465)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTotalAmount.TabIndex = 14
        Me.TextBoxTotalAmount.ReadOnly = True
        'TextBoxDiscount
        Me.TextBoxDiscount.Location = New System.Drawing.Point(118, 465)
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxDiscount.TabIndex = 15
        Me.TextBoxDiscount.ReadOnly = True
        'txtBillDisc
        Me.txtBillDisc.Location = New System.Drawing.Point(214, 465)
        Me.txtBillDisc.Name = "txtBillDisc"
        Me.txtBillDisc.Size = New System.Drawing.Size(90, 21)
        Me.txtBillDisc.TabIndex = 16
        'txtDutyAmt
        Me.txtDutyAmt.Location = New System.Drawing.Point(310, 465)
        Me.txtDutyAmt.Name = "txtDutyAmt"
        Me.txtDutyAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtDutyAmt.TabIndex = 17
        Me.txtDutyAmt.ReadOnly = True
        'txtCGSTAmt
        Me.txtCGSTAmt.Location = New System.Drawing.Point(406, 465)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtCGSTAmt.TabIndex = 18
        Me.txtCGSTAmt.ReadOnly = True
        'txtSGSTAmt
        Me.txtSGSTAmt.Location = New System.Drawing.Point(502, 465)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtSGSTAmt.TabIndex = 19
        Me.txtSGSTAmt.ReadOnly = True
        'txtIGSTAmt
        Me.txtIGSTAmt.Location = New System.Drawing.Point(598, 465)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtIGSTAmt.TabIndex = 20
        Me.txtIGSTAmt.ReadOnly = True
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(12, 493)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(90, 21)
        Me.CheckBoxRoundoff.TabIndex = 21
        Me.CheckBoxRoundoff.Text = "Round Off"
        'cmbRoundOff
        Me.cmbRoundOff.Location = New System.Drawing.Point(108, 493)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(40, 21)
        Me.cmbRoundOff.TabIndex = 22
        Me.cmbRoundOff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundOff
        Me.txtRoundOff.Location = New System.Drawing.Point(154, 493)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(60, 21)
        Me.txtRoundOff.TabIndex = 23
        'TextBoxNetAmount
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(598, 493)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxNetAmount.TabIndex = 24
        Me.TextBoxNetAmount.ReadOnly = True
        'txtTotalQty
        Me.txtTotalQty.Location = New System.Drawing.Point(502, 493)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(90, 21)
        Me.txtTotalQty.TabIndex = 25
        Me.txtTotalQty.ReadOnly = True
        'PanelinvoiceRate
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice1)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice2)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice3)
        Me.PanelinvoiceRate.Controls.Add(Me.PanelInvoice4)
        Me.PanelinvoiceRate.Location = New System.Drawing.Point(700, 465)
        Me.PanelinvoiceRate.Name = "PanelinvoiceRate"
        Me.PanelinvoiceRate.Size = New System.Drawing.Size(288, 101)
        Me.PanelinvoiceRate.TabIndex = 26
        Me.PanelinvoiceRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        'PanelInvoice1
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice11)
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice13)
        Me.PanelInvoice1.Location = New System.Drawing.Point(-1, -1)
        Me.PanelInvoice1.Name = "PanelInvoice1"
        Me.PanelInvoice1.Size = New System.Drawing.Size(286, 24)
        Me.PanelInvoice1.TabIndex = 0
        Me.PanelInvoice1.BackColor = System.Drawing.Color.Moccasin
        'Labelinvoice11
        Me.Labelinvoice11.Location = New System.Drawing.Point(5, 3)
        Me.Labelinvoice11.Name = "Labelinvoice11"
        Me.Labelinvoice11.Size = New System.Drawing.Size(150, 15)
        Me.Labelinvoice11.TabIndex = 0
        'Labelinvoice13
        Me.Labelinvoice13.Location = New System.Drawing.Point(160, 3)
        Me.Labelinvoice13.Name = "Labelinvoice13"
        Me.Labelinvoice13.Size = New System.Drawing.Size(120, 15)
        Me.Labelinvoice13.TabIndex = 1
        Me.Labelinvoice13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PanelInvoice2
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice21)
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice23)
        Me.PanelInvoice2.Location = New System.Drawing.Point(-1, 24)
        Me.PanelInvoice2.Name = "PanelInvoice2"
        Me.PanelInvoice2.Size = New System.Drawing.Size(286, 24)
        Me.PanelInvoice2.TabIndex = 1
        Me.PanelInvoice2.BackColor = System.Drawing.Color.LavenderBlush
        'Labelinvoice21
        Me.Labelinvoice21.Location = New System.Drawing.Point(5, 3)
        Me.Labelinvoice21.Name = "Labelinvoice21"
        Me.Labelinvoice21.Size = New System.Drawing.Size(150, 15)
        Me.Labelinvoice21.TabIndex = 0
        'Labelinvoice23
        Me.Labelinvoice23.Location = New System.Drawing.Point(160, 3)
        Me.Labelinvoice23.Name = "Labelinvoice23"
        Me.Labelinvoice23.Size = New System.Drawing.Size(120, 15)
        Me.Labelinvoice23.TabIndex = 1
        Me.Labelinvoice23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PanelInvoice3
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice31)
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice33)
        Me.PanelInvoice3.Location = New System.Drawing.Point(-1, 49)
        Me.PanelInvoice3.Name = "PanelInvoice3"
        Me.PanelInvoice3.Size = New System.Drawing.Size(286, 24)
        Me.PanelInvoice3.TabIndex = 2
        Me.PanelInvoice3.BackColor = System.Drawing.Color.Moccasin
        'Labelinvoice31
        Me.Labelinvoice31.Location = New System.Drawing.Point(5, 3)
        Me.Labelinvoice31.Name = "Labelinvoice31"
        Me.Labelinvoice31.Size = New System.Drawing.Size(150, 15)
        Me.Labelinvoice31.TabIndex = 0
        'Labelinvoice33
        Me.Labelinvoice33.Location = New System.Drawing.Point(160, 3)
        Me.Labelinvoice33.Name = "Labelinvoice33"
        Me.Labelinvoice33.Size = New System.Drawing.Size(120, 15)
        Me.Labelinvoice33.TabIndex = 1
        Me.Labelinvoice33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PanelInvoice4
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice41)
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice43)
        Me.PanelInvoice4.Location = New System.Drawing.Point(-1, 74)
        Me.PanelInvoice4.Name = "PanelInvoice4"
        Me.PanelInvoice4.Size = New System.Drawing.Size(286, 24)
        Me.PanelInvoice4.TabIndex = 3
        Me.PanelInvoice4.BackColor = System.Drawing.Color.LavenderBlush
        'Labelinvoice41
        Me.Labelinvoice41.Location = New System.Drawing.Point(5, 3)
        Me.Labelinvoice41.Name = "Labelinvoice41"
        Me.Labelinvoice41.Size = New System.Drawing.Size(150, 15)
        Me.Labelinvoice41.TabIndex = 0
        'Labelinvoice43
        Me.Labelinvoice43.Location = New System.Drawing.Point(160, 3)
        Me.Labelinvoice43.Name = "Labelinvoice43"
        Me.Labelinvoice43.Size = New System.Drawing.Size(120, 15)
        Me.Labelinvoice43.TabIndex = 1
        Me.Labelinvoice43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'FormPurchaseOrder1
        Me.ClientSize = New System.Drawing.Size(1000, 580)
        Me.Controls.Add(Me.txtSalesOrderNo)
        Me.Controls.Add(Me.TextBoxSupplierCode)
        Me.Controls.Add(Me.TextBoxSupplierName)
        Me.Controls.Add(Me.CmbState)
        Me.Controls.Add(Me.txtStateCode)
        Me.Controls.Add(Me.txtRegType)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.DateTimePickerRefDate)
        Me.Controls.Add(Me.ChkItemFromQuotation)
        Me.Controls.Add(Me.ChckboxIgstapplicable)
        Me.Controls.Add(Me.GrpSOType)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.TextBoxTotalAmount)
        Me.Controls.Add(Me.TextBoxDiscount)
        Me.Controls.Add(Me.txtBillDisc)
        Me.Controls.Add(Me.txtDutyAmt)
        Me.Controls.Add(Me.txtCGSTAmt)
        Me.Controls.Add(Me.txtSGSTAmt)
        Me.Controls.Add(Me.txtIGSTAmt)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.cmbRoundOff)
        Me.Controls.Add(Me.txtRoundOff)
        Me.Controls.Add(Me.TextBoxNetAmount)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.PanelinvoiceRate)
        Me.Controls.Add(Me.DateTimePickerPoDate)
        Me.Controls.Add(Me.DateTimePickerDeliveryDate)
        Me.Controls.Add(Me.TextBoxcustporef)
        Me.Controls.Add(Me.Datecustporef)
        Me.Controls.Add(Me.TextBoxSalesMan)
        Me.Controls.Add(Me.TextBoxCBranch)
        Me.Controls.Add(Me.CheckBoxApporve)
        Me.Controls.Add(Me.DateTimePickerApproveDate)
        Me.Controls.Add(Me.TextBoxRemark)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormPurchaseOrder1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Order"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInvoice4.ResumeLayout(False)
        Me.PanelInvoice4.PerformLayout()
        Me.PanelInvoice3.ResumeLayout(False)
        Me.PanelInvoice3.PerformLayout()
        Me.PanelInvoice2.ResumeLayout(False)
        Me.PanelInvoice2.PerformLayout()
        Me.PanelInvoice1.ResumeLayout(False)
        Me.PanelInvoice1.PerformLayout()
        Me.PanelinvoiceRate.ResumeLayout(False)
        Me.PanelinvoiceRate.PerformLayout()
        Me.GrpSOType.ResumeLayout(False)
        Me.GrpSOType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
