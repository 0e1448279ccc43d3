Namespace ELMEVEX
Partial Class FormPurchaseBillNew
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

    'Required by the Windows Form Designer; plain layout of the controls the code uses.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.txtPurNo = New System.Windows.Forms.TextBox()
        Me.dtPurDate = New System.Windows.Forms.DateTimePicker()
        Me.txtPINo = New System.Windows.Forms.TextBox()
        Me.dtPIdate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxSupplierCode = New System.Windows.Forms.TextBox()
        Me.txtLedgerName = New System.Windows.Forms.TextBox()
        Me.txtBranch = New System.Windows.Forms.TextBox()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.TextBoxRemark = New System.Windows.Forms.TextBox()
        Me.GrpInvoiceType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtImport = New System.Windows.Forms.RadioButton()
        Me.LabelPaymentCaption = New System.Windows.Forms.Label()
        Me.LabelDebitRaised = New System.Windows.Forms.Label()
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
        Me.tabBody = New System.Windows.Forms.TabControl()
        Me.tpDtls = New System.Windows.Forms.TabPage()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.tpOthrDtls = New System.Windows.Forms.TabPage()
        Me.GrdOtherCharges = New AxFPSpreadADO.AxfpSpread()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.txtGrossAmt = New System.Windows.Forms.TextBox()
        Me.txtDiscAmt = New System.Windows.Forms.TextBox()
        Me.txtBillDisc = New System.Windows.Forms.TextBox()
        Me.txtExciseAmt = New System.Windows.Forms.TextBox()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxCstAmount = New System.Windows.Forms.TextBox()
        Me.TxtOtherChargeAct = New System.Windows.Forms.TextBox()
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox()
        Me.TextBoxFreightCharge = New System.Windows.Forms.TextBox()
        Me.txtLandingCost = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.CmbRoundoff = New System.Windows.Forms.ComboBox()
        Me.txtRoundAmt = New System.Windows.Forms.TextBox()
        Me.lblRoundoff = New System.Windows.Forms.Label()
        Me.txtNetAmt = New System.Windows.Forms.TextBox()
        Me.txtAmtAED = New System.Windows.Forms.TextBox()
        Me.txtDiscAED = New System.Windows.Forms.TextBox()
        Me.txtVatAED = New System.Windows.Forms.TextBox()
        Me.txtNetAED = New System.Windows.Forms.TextBox()
        Me.PanelSperad2 = New System.Windows.Forms.Panel()
        Me.GrdPurDtls = New AxFPSpreadADO.AxfpSpread()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdPurDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHeader.SuspendLayout()
        Me.GrpInvoiceType.SuspendLayout()
        Me.PanelInvoice1.SuspendLayout()
        Me.PanelInvoice2.SuspendLayout()
        Me.PanelInvoice3.SuspendLayout()
        Me.PanelInvoice4.SuspendLayout()
        Me.tabBody.SuspendLayout()
        Me.tpDtls.SuspendLayout()
        Me.tpOthrDtls.SuspendLayout()
        Me.PanelSperad2.SuspendLayout()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.ImageList = Me.imgIcon
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Wrappable = False
        'ToolBarButton1
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        'ToolBarButton2
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        'ToolBarButton3
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        'ToolBarButton4
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'ToolBarButton5
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        'ToolBarButton6
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        'ToolBarButton7
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'ToolBarButton8
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        'ToolBarButton9
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        'ToolBarButton10
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        'PanelHeader
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.TabIndex = 0
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Height = 45
        'txtPurNo
        Me.txtPurNo.Location = New System.Drawing.Point(12, 52)
        Me.txtPurNo.Name = "txtPurNo"
        Me.txtPurNo.Size = New System.Drawing.Size(90, 21)
        Me.txtPurNo.TabIndex = 1
        'dtPurDate
        Me.dtPurDate.Location = New System.Drawing.Point(108, 52)
        Me.dtPurDate.Name = "dtPurDate"
        Me.dtPurDate.Size = New System.Drawing.Size(100, 21)
        Me.dtPurDate.TabIndex = 2
        Me.dtPurDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'txtPINo
        Me.txtPINo.Location = New System.Drawing.Point(214, 52)
        Me.txtPINo.Name = "txtPINo"
        Me.txtPINo.Size = New System.Drawing.Size(100, 21)
        Me.txtPINo.TabIndex = 3
        'dtPIdate
        Me.dtPIdate.Location = New System.Drawing.Point(320, 52)
        Me.dtPIdate.Name = "dtPIdate"
        Me.dtPIdate.Size = New System.Drawing.Size(100, 21)
        Me.dtPIdate.TabIndex = 4
        Me.dtPIdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxSupplierCode
        Me.TextBoxSupplierCode.Location = New System.Drawing.Point(426, 52)
        Me.TextBoxSupplierCode.Name = "TextBoxSupplierCode"
        Me.TextBoxSupplierCode.Size = New System.Drawing.Size(70, 21)
        Me.TextBoxSupplierCode.TabIndex = 5
        'txtLedgerName
        Me.txtLedgerName.Location = New System.Drawing.Point(502, 52)
        Me.txtLedgerName.Name = "txtLedgerName"
        Me.txtLedgerName.Size = New System.Drawing.Size(230, 21)
        Me.txtLedgerName.TabIndex = 6
        'txtBranch
        Me.txtBranch.Location = New System.Drawing.Point(738, 52)
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(140, 21)
        Me.txtBranch.TabIndex = 7
        'TxtWarehouse
        Me.TxtWarehouse.Location = New System.Drawing.Point(884, 52)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(140, 21)
        Me.TxtWarehouse.TabIndex = 8
        'CmbType
        Me.CmbType.Location = New System.Drawing.Point(12, 79)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(150, 21)
        Me.CmbType.TabIndex = 9
        Me.CmbType.Items.AddRange(New Object() {"General Bill", "Against PO", "Receipt Against PO"})
        'ComboBoxPayMode
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(168, 79)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxPayMode.TabIndex = 10
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Credit", "Cash", "Card"})
        'txtCurrency
        Me.txtCurrency.Location = New System.Drawing.Point(254, 79)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(60, 21)
        Me.txtCurrency.TabIndex = 11
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(320, 79)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(60, 21)
        Me.txtExRate.TabIndex = 12
        'CmbState
        Me.CmbState.Location = New System.Drawing.Point(386, 79)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(140, 21)
        Me.CmbState.TabIndex = 13
        'txtStateCode
        Me.txtStateCode.Location = New System.Drawing.Point(532, 79)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(40, 21)
        Me.txtStateCode.TabIndex = 14
        'txtRegType
        Me.txtRegType.Location = New System.Drawing.Point(578, 79)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Size = New System.Drawing.Size(80, 21)
        Me.txtRegType.TabIndex = 15
        'TextBoxRemark
        Me.TextBoxRemark.Location = New System.Drawing.Point(664, 79)
        Me.TextBoxRemark.Name = "TextBoxRemark"
        Me.TextBoxRemark.Size = New System.Drawing.Size(250, 21)
        Me.TextBoxRemark.TabIndex = 16
        'GrpInvoiceType
        Me.GrpInvoiceType.Controls.Add(Me.RbtLocal)
        Me.GrpInvoiceType.Controls.Add(Me.RbtImport)
        Me.GrpInvoiceType.Location = New System.Drawing.Point(920, 72)
        Me.GrpInvoiceType.Name = "GrpInvoiceType"
        Me.GrpInvoiceType.Size = New System.Drawing.Size(170, 42)
        Me.GrpInvoiceType.TabIndex = 17
        Me.GrpInvoiceType.Text = "Invoice Type"
        'RbtLocal
        Me.RbtLocal.Location = New System.Drawing.Point(8, 16)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(70, 21)
        Me.RbtLocal.TabIndex = 18
        Me.RbtLocal.Text = "Local"
        Me.RbtLocal.Checked = True
        'RbtImport
        Me.RbtImport.Location = New System.Drawing.Point(84, 16)
        Me.RbtImport.Name = "RbtImport"
        Me.RbtImport.Size = New System.Drawing.Size(70, 21)
        Me.RbtImport.TabIndex = 19
        Me.RbtImport.Text = "Import"
        'LabelPaymentCaption
        Me.LabelPaymentCaption.Location = New System.Drawing.Point(12, 110)
        Me.LabelPaymentCaption.Name = "LabelPaymentCaption"
        Me.LabelPaymentCaption.Size = New System.Drawing.Size(160, 21)
        Me.LabelPaymentCaption.Text = "Warning : Payment Raised"
        Me.LabelPaymentCaption.ForeColor = System.Drawing.Color.Red
        Me.LabelPaymentCaption.Visible = False
        'LabelDebitRaised
        Me.LabelDebitRaised.Location = New System.Drawing.Point(178, 110)
        Me.LabelDebitRaised.Name = "LabelDebitRaised"
        Me.LabelDebitRaised.Size = New System.Drawing.Size(180, 21)
        Me.LabelDebitRaised.Text = "Warning : Debit Note Raised"
        Me.LabelDebitRaised.ForeColor = System.Drawing.Color.Red
        Me.LabelDebitRaised.Visible = False
        'PanelInvoice1
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice11)
        Me.PanelInvoice1.Controls.Add(Me.Labelinvoice13)
        Me.PanelInvoice1.Location = New System.Drawing.Point(380, 108)
        Me.PanelInvoice1.Name = "PanelInvoice1"
        Me.PanelInvoice1.Size = New System.Drawing.Size(174, 36)
        Me.PanelInvoice1.TabIndex = 20
        Me.PanelInvoice1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        'Labelinvoice11
        Me.Labelinvoice11.Location = New System.Drawing.Point(3, 2)
        Me.Labelinvoice11.Name = "Labelinvoice11"
        Me.Labelinvoice11.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice11.Text = ""
        'Labelinvoice13
        Me.Labelinvoice13.Location = New System.Drawing.Point(3, 18)
        Me.Labelinvoice13.Name = "Labelinvoice13"
        Me.Labelinvoice13.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice13.Text = ""
        'PanelInvoice2
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice21)
        Me.PanelInvoice2.Controls.Add(Me.Labelinvoice23)
        Me.PanelInvoice2.Location = New System.Drawing.Point(560, 108)
        Me.PanelInvoice2.Name = "PanelInvoice2"
        Me.PanelInvoice2.Size = New System.Drawing.Size(174, 36)
        Me.PanelInvoice2.TabIndex = 21
        Me.PanelInvoice2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        'Labelinvoice21
        Me.Labelinvoice21.Location = New System.Drawing.Point(3, 2)
        Me.Labelinvoice21.Name = "Labelinvoice21"
        Me.Labelinvoice21.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice21.Text = ""
        'Labelinvoice23
        Me.Labelinvoice23.Location = New System.Drawing.Point(3, 18)
        Me.Labelinvoice23.Name = "Labelinvoice23"
        Me.Labelinvoice23.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice23.Text = ""
        'PanelInvoice3
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice31)
        Me.PanelInvoice3.Controls.Add(Me.Labelinvoice33)
        Me.PanelInvoice3.Location = New System.Drawing.Point(740, 108)
        Me.PanelInvoice3.Name = "PanelInvoice3"
        Me.PanelInvoice3.Size = New System.Drawing.Size(174, 36)
        Me.PanelInvoice3.TabIndex = 22
        Me.PanelInvoice3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        'Labelinvoice31
        Me.Labelinvoice31.Location = New System.Drawing.Point(3, 2)
        Me.Labelinvoice31.Name = "Labelinvoice31"
        Me.Labelinvoice31.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice31.Text = ""
        'Labelinvoice33
        Me.Labelinvoice33.Location = New System.Drawing.Point(3, 18)
        Me.Labelinvoice33.Name = "Labelinvoice33"
        Me.Labelinvoice33.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice33.Text = ""
        'PanelInvoice4
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice41)
        Me.PanelInvoice4.Controls.Add(Me.Labelinvoice43)
        Me.PanelInvoice4.Location = New System.Drawing.Point(920, 108)
        Me.PanelInvoice4.Name = "PanelInvoice4"
        Me.PanelInvoice4.Size = New System.Drawing.Size(174, 36)
        Me.PanelInvoice4.TabIndex = 23
        Me.PanelInvoice4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        'Labelinvoice41
        Me.Labelinvoice41.Location = New System.Drawing.Point(3, 2)
        Me.Labelinvoice41.Name = "Labelinvoice41"
        Me.Labelinvoice41.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice41.Text = ""
        'Labelinvoice43
        Me.Labelinvoice43.Location = New System.Drawing.Point(3, 18)
        Me.Labelinvoice43.Name = "Labelinvoice43"
        Me.Labelinvoice43.Size = New System.Drawing.Size(165, 15)
        Me.Labelinvoice43.Text = ""
        'tabBody
        Me.tabBody.Controls.Add(Me.tpDtls)
        Me.tabBody.Controls.Add(Me.tpOthrDtls)
        Me.tabBody.Location = New System.Drawing.Point(12, 150)
        Me.tabBody.Name = "tabBody"
        Me.tabBody.Size = New System.Drawing.Size(1076, 330)
        Me.tabBody.TabIndex = 24
        'tpDtls
        Me.tpDtls.Controls.Add(Me.GridDetails)
        Me.tpDtls.Name = "tpDtls"
        Me.tpDtls.TabIndex = 25
        Me.tpDtls.Text = "Details"
        'GridDetails
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.TabIndex = 26
        Me.GridDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetails.MaxCols = 42
        Me.GridDetails.MaxRows = 1
        'tpOthrDtls
        Me.tpOthrDtls.Controls.Add(Me.GrdOtherCharges)
        Me.tpOthrDtls.Name = "tpOthrDtls"
        Me.tpOthrDtls.TabIndex = 27
        Me.tpOthrDtls.Text = "Other Charges"
        'GrdOtherCharges
        Me.GrdOtherCharges.Name = "GrdOtherCharges"
        Me.GrdOtherCharges.TabIndex = 28
        Me.GrdOtherCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOtherCharges.MaxCols = 3
        Me.GrdOtherCharges.MaxRows = 4
        'txtTotalQty
        Me.txtTotalQty.Location = New System.Drawing.Point(12, 488)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(100, 21)
        Me.txtTotalQty.TabIndex = 29
        Me.txtTotalQty.ReadOnly = True
        'txtGrossAmt
        Me.txtGrossAmt.Location = New System.Drawing.Point(118, 488)
        Me.txtGrossAmt.Name = "txtGrossAmt"
        Me.txtGrossAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtGrossAmt.TabIndex = 30
        Me.txtGrossAmt.ReadOnly = True
        'txtDiscAmt
        Me.txtDiscAmt.Location = New System.Drawing.Point(224, 488)
        Me.txtDiscAmt.Name = "txtDiscAmt"
        Me.txtDiscAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtDiscAmt.TabIndex = 31
        Me.txtDiscAmt.ReadOnly = True
        'txtBillDisc
        Me.txtBillDisc.Location = New System.Drawing.Point(330, 488)
        Me.txtBillDisc.Name = "txtBillDisc"
        Me.txtBillDisc.Size = New System.Drawing.Size(100, 21)
        Me.txtBillDisc.TabIndex = 32
        'txtExciseAmt
        Me.txtExciseAmt.Location = New System.Drawing.Point(436, 488)
        Me.txtExciseAmt.Name = "txtExciseAmt"
        Me.txtExciseAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtExciseAmt.TabIndex = 33
        Me.txtExciseAmt.ReadOnly = True
        'txtCGSTAmt
        Me.txtCGSTAmt.Location = New System.Drawing.Point(542, 488)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtCGSTAmt.TabIndex = 34
        Me.txtCGSTAmt.ReadOnly = True
        'txtSGSTAmt
        Me.txtSGSTAmt.Location = New System.Drawing.Point(648, 488)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtSGSTAmt.TabIndex = 35
        Me.txtSGSTAmt.ReadOnly = True
        'txtIGSTAmt
        Me.txtIGSTAmt.Location = New System.Drawing.Point(754, 488)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtIGSTAmt.TabIndex = 36
        Me.txtIGSTAmt.ReadOnly = True
        'TextBoxCstAmount
        Me.TextBoxCstAmount.Location = New System.Drawing.Point(860, 488)
        Me.TextBoxCstAmount.Name = "TextBoxCstAmount"
        Me.TextBoxCstAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxCstAmount.TabIndex = 37
        Me.TextBoxCstAmount.ReadOnly = True
        'TxtOtherChargeAct
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(12, 515)
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(100, 21)
        Me.TxtOtherChargeAct.TabIndex = 38
        Me.TxtOtherChargeAct.ReadOnly = True
        'TxtOtherCharge
        Me.TxtOtherCharge.Location = New System.Drawing.Point(118, 515)
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.Size = New System.Drawing.Size(100, 21)
        Me.TxtOtherCharge.TabIndex = 39
        Me.TxtOtherCharge.ReadOnly = True
        'TextBoxFreightCharge
        Me.TextBoxFreightCharge.Location = New System.Drawing.Point(224, 515)
        Me.TextBoxFreightCharge.Name = "TextBoxFreightCharge"
        Me.TextBoxFreightCharge.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxFreightCharge.TabIndex = 40
        'txtLandingCost
        Me.txtLandingCost.Location = New System.Drawing.Point(330, 515)
        Me.txtLandingCost.Name = "txtLandingCost"
        Me.txtLandingCost.Size = New System.Drawing.Size(100, 21)
        Me.txtLandingCost.TabIndex = 41
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(436, 515)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(85, 21)
        Me.CheckBoxRoundoff.TabIndex = 42
        Me.CheckBoxRoundoff.Text = "Round Off"
        'CmbRoundoff
        Me.CmbRoundoff.Location = New System.Drawing.Point(527, 515)
        Me.CmbRoundoff.Name = "CmbRoundoff"
        Me.CmbRoundoff.Size = New System.Drawing.Size(45, 21)
        Me.CmbRoundoff.TabIndex = 43
        Me.CmbRoundoff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundAmt
        Me.txtRoundAmt.Location = New System.Drawing.Point(578, 515)
        Me.txtRoundAmt.Name = "txtRoundAmt"
        Me.txtRoundAmt.Size = New System.Drawing.Size(70, 21)
        Me.txtRoundAmt.TabIndex = 44
        'lblRoundoff
        Me.lblRoundoff.Location = New System.Drawing.Point(654, 515)
        Me.lblRoundoff.Name = "lblRoundoff"
        Me.lblRoundoff.Size = New System.Drawing.Size(150, 21)
        Me.lblRoundoff.Text = ""
        'txtNetAmt
        Me.txtNetAmt.Location = New System.Drawing.Point(810, 515)
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.Size = New System.Drawing.Size(110, 21)
        Me.txtNetAmt.TabIndex = 45
        Me.txtNetAmt.ReadOnly = True
        'txtAmtAED
        Me.txtAmtAED.Location = New System.Drawing.Point(12, 542)
        Me.txtAmtAED.Name = "txtAmtAED"
        Me.txtAmtAED.Size = New System.Drawing.Size(100, 21)
        Me.txtAmtAED.TabIndex = 46
        Me.txtAmtAED.ReadOnly = True
        'txtDiscAED
        Me.txtDiscAED.Location = New System.Drawing.Point(118, 542)
        Me.txtDiscAED.Name = "txtDiscAED"
        Me.txtDiscAED.Size = New System.Drawing.Size(100, 21)
        Me.txtDiscAED.TabIndex = 47
        Me.txtDiscAED.ReadOnly = True
        'txtVatAED
        Me.txtVatAED.Location = New System.Drawing.Point(224, 542)
        Me.txtVatAED.Name = "txtVatAED"
        Me.txtVatAED.Size = New System.Drawing.Size(100, 21)
        Me.txtVatAED.TabIndex = 48
        Me.txtVatAED.ReadOnly = True
        'txtNetAED
        Me.txtNetAED.Location = New System.Drawing.Point(330, 542)
        Me.txtNetAED.Name = "txtNetAED"
        Me.txtNetAED.Size = New System.Drawing.Size(100, 21)
        Me.txtNetAED.TabIndex = 49
        Me.txtNetAED.ReadOnly = True
        'PanelSperad2
        Me.PanelSperad2.Controls.Add(Me.GrdPurDtls)
        Me.PanelSperad2.Location = New System.Drawing.Point(250, 200)
        Me.PanelSperad2.Name = "PanelSperad2"
        Me.PanelSperad2.Size = New System.Drawing.Size(600, 200)
        Me.PanelSperad2.TabIndex = 50
        Me.PanelSperad2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSperad2.Visible = False
        'GrdPurDtls
        Me.GrdPurDtls.Name = "GrdPurDtls"
        Me.GrdPurDtls.TabIndex = 51
        Me.GrdPurDtls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdPurDtls.MaxCols = 8
        Me.GrdPurDtls.MaxRows = 0
        'imgIcon
        Me.imgIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgIcon.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        'FormPurchaseBillNew
        Me.ClientSize = New System.Drawing.Size(1100, 575)
        Me.Controls.Add(Me.PanelSperad2)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.txtPurNo)
        Me.Controls.Add(Me.dtPurDate)
        Me.Controls.Add(Me.txtPINo)
        Me.Controls.Add(Me.dtPIdate)
        Me.Controls.Add(Me.TextBoxSupplierCode)
        Me.Controls.Add(Me.txtLedgerName)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.TxtWarehouse)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.ComboBoxPayMode)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.CmbState)
        Me.Controls.Add(Me.txtStateCode)
        Me.Controls.Add(Me.txtRegType)
        Me.Controls.Add(Me.TextBoxRemark)
        Me.Controls.Add(Me.GrpInvoiceType)
        Me.Controls.Add(Me.LabelPaymentCaption)
        Me.Controls.Add(Me.LabelDebitRaised)
        Me.Controls.Add(Me.PanelInvoice1)
        Me.Controls.Add(Me.PanelInvoice2)
        Me.Controls.Add(Me.PanelInvoice3)
        Me.Controls.Add(Me.PanelInvoice4)
        Me.Controls.Add(Me.tabBody)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.txtGrossAmt)
        Me.Controls.Add(Me.txtDiscAmt)
        Me.Controls.Add(Me.txtBillDisc)
        Me.Controls.Add(Me.txtExciseAmt)
        Me.Controls.Add(Me.txtCGSTAmt)
        Me.Controls.Add(Me.txtSGSTAmt)
        Me.Controls.Add(Me.txtIGSTAmt)
        Me.Controls.Add(Me.TextBoxCstAmount)
        Me.Controls.Add(Me.TxtOtherChargeAct)
        Me.Controls.Add(Me.TxtOtherCharge)
        Me.Controls.Add(Me.TextBoxFreightCharge)
        Me.Controls.Add(Me.txtLandingCost)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.CmbRoundoff)
        Me.Controls.Add(Me.txtRoundAmt)
        Me.Controls.Add(Me.lblRoundoff)
        Me.Controls.Add(Me.txtNetAmt)
        Me.Controls.Add(Me.txtAmtAED)
        Me.Controls.Add(Me.txtDiscAED)
        Me.Controls.Add(Me.txtVatAED)
        Me.Controls.Add(Me.txtNetAED)
        Me.Name = "FormPurchaseBillNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Invoice"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdPurDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelSperad2.ResumeLayout(False)
        Me.PanelSperad2.PerformLayout()
        Me.tpOthrDtls.ResumeLayout(False)
        Me.tpOthrDtls.PerformLayout()
        Me.tpDtls.ResumeLayout(False)
        Me.tpDtls.PerformLayout()
        Me.tabBody.ResumeLayout(False)
        Me.PanelInvoice4.ResumeLayout(False)
        Me.PanelInvoice4.PerformLayout()
        Me.PanelInvoice3.ResumeLayout(False)
        Me.PanelInvoice3.PerformLayout()
        Me.PanelInvoice2.ResumeLayout(False)
        Me.PanelInvoice2.PerformLayout()
        Me.PanelInvoice1.ResumeLayout(False)
        Me.PanelInvoice1.PerformLayout()
        Me.GrpInvoiceType.ResumeLayout(False)
        Me.GrpInvoiceType.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
