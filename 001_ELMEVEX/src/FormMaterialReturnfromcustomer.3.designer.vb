Namespace ELMEVEX
Partial Class FormMaterialReturnfromcustomer
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridStock As AxFPSpreadADO.AxfpSpread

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
        Me.TextBoxMRNo = New System.Windows.Forms.TextBox()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.LabelNameError = New System.Windows.Forms.Label()
        Me.ComboBoxBillType = New System.Windows.Forms.ComboBox()
        Me.TextboxGRNNo = New System.Windows.Forms.TextBox()
        Me.TxtSalesBillNo = New System.Windows.Forms.TextBox()
        Me.DateTimePickerMRNoDt = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.GrpInvoiceType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtExport = New System.Windows.Forms.RadioButton()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.ChckboxIgstapplicable = New System.Windows.Forms.CheckBox()
        Me.LabelStockQty = New System.Windows.Forms.Label()
        Me.TextBoxStockQty = New System.Windows.Forms.TextBox()
        Me.TabControlCN = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GrdOtherCharges = New AxFPSpreadADO.AxfpSpread()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GrdBillRef = New AxFPSpreadADO.AxfpSpread()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxDiscount = New System.Windows.Forms.TextBox()
        Me.txtDutyAmt = New System.Windows.Forms.TextBox()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.TxtOtherChargeAct = New System.Windows.Forms.TextBox()
        Me.TextBoxCreditDiscount = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.cmbRoundOff = New System.Windows.Forms.ComboBox()
        Me.txtRoundOff = New System.Windows.Forms.TextBox()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.txtAmountAED = New System.Windows.Forms.TextBox()
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox()
        Me.TextBoxRefTotal = New System.Windows.Forms.TextBox()
        Me.TxtBalAmt = New System.Windows.Forms.TextBox()
        Me.PnlStockDtls = New System.Windows.Forms.Panel()
        Me.label17 = New System.Windows.Forms.Label()
        Me.GridStock = New AxFPSpreadADO.AxfpSpread()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdBillRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHeader.SuspendLayout()
        Me.GrpInvoiceType.SuspendLayout()
        Me.TabControlCN.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.PnlStockDtls.SuspendLayout()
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
        'TextBoxMRNo
        Me.TextBoxMRNo.Location = New System.Drawing.Point(12, 52)
        Me.TextBoxMRNo.Name = "TextBoxMRNo"
        Me.TextBoxMRNo.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxMRNo.TabIndex = 1
        'TextBoxName
        Me.TextBoxName.Location = New System.Drawing.Point(108, 52)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxName.TabIndex = 2
        'LabelNameError
        Me.LabelNameError.Location = New System.Drawing.Point(334, 52)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(15, 21)
        Me.LabelNameError.Text = "*"
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        'ComboBoxBillType
        Me.ComboBoxBillType.Location = New System.Drawing.Point(355, 52)
        Me.ComboBoxBillType.Name = "ComboBoxBillType"
        Me.ComboBoxBillType.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxBillType.TabIndex = 3
        Me.ComboBoxBillType.Items.AddRange(New Object() {"Against Sales Bill", "New Ref"})
        'TextboxGRNNo
        Me.TextboxGRNNo.Location = New System.Drawing.Point(521, 52)
        Me.TextboxGRNNo.Name = "TextboxGRNNo"
        Me.TextboxGRNNo.Size = New System.Drawing.Size(100, 21)
        Me.TextboxGRNNo.TabIndex = 4
        'TxtSalesBillNo
        Me.TxtSalesBillNo.Location = New System.Drawing.Point(627, 52)
        Me.TxtSalesBillNo.Name = "TxtSalesBillNo"
        Me.TxtSalesBillNo.Size = New System.Drawing.Size(100, 21)
        Me.TxtSalesBillNo.TabIndex = 5
        'DateTimePickerMRNoDt
        Me.DateTimePickerMRNoDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerMRNoDt.Location = New System.Drawing.Point(733, 52)
        Me.DateTimePickerMRNoDt.Name = "DateTimePickerMRNoDt"
        Me.DateTimePickerMRNoDt.Size = New System.Drawing.Size(100, 21)
        'TextBoxRemarks
        Me.TextBoxRemarks.Location = New System.Drawing.Point(640, 90)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(160, 21)
        'TxtWarehouse
        Me.TxtWarehouse.Location = New System.Drawing.Point(806, 90)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(130, 21)
        Me.TxtWarehouse.TabIndex = 6
        'txtCurrency
        Me.txtCurrency.Location = New System.Drawing.Point(869, 52)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(60, 21)
        Me.txtCurrency.TabIndex = 7
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(935, 52)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(60, 21)
        Me.txtExRate.TabIndex = 8
        'GrpInvoiceType
        Me.GrpInvoiceType.Controls.Add(Me.RbtLocal)
        Me.GrpInvoiceType.Controls.Add(Me.RbtExport)
        Me.GrpInvoiceType.Location = New System.Drawing.Point(12, 76)
        Me.GrpInvoiceType.Name = "GrpInvoiceType"
        Me.GrpInvoiceType.Size = New System.Drawing.Size(170, 42)
        Me.GrpInvoiceType.TabIndex = 9
        Me.GrpInvoiceType.Text = "Invoice Type"
        'RbtLocal
        Me.RbtLocal.Location = New System.Drawing.Point(8, 16)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(70, 21)
        Me.RbtLocal.TabIndex = 10
        Me.RbtLocal.Text = "Local"
        Me.RbtLocal.Checked = True
        'RbtExport
        Me.RbtExport.Location = New System.Drawing.Point(84, 16)
        Me.RbtExport.Name = "RbtExport"
        Me.RbtExport.Size = New System.Drawing.Size(70, 21)
        Me.RbtExport.TabIndex = 11
        Me.RbtExport.Text = "Export"
        'txtRegType
        Me.txtRegType.Location = New System.Drawing.Point(190, 90)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Size = New System.Drawing.Size(80, 21)
        Me.txtRegType.TabIndex = 12
        'txtStateCode
        Me.txtStateCode.Location = New System.Drawing.Point(276, 90)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(50, 21)
        Me.txtStateCode.TabIndex = 13
        'ChckboxIgstapplicable
        Me.ChckboxIgstapplicable.Location = New System.Drawing.Point(332, 90)
        Me.ChckboxIgstapplicable.Name = "ChckboxIgstapplicable"
        Me.ChckboxIgstapplicable.Size = New System.Drawing.Size(130, 21)
        Me.ChckboxIgstapplicable.TabIndex = 14
        Me.ChckboxIgstapplicable.Text = "IGST Applicable"
        'LabelStockQty
        Me.LabelStockQty.Location = New System.Drawing.Point(468, 90)
        Me.LabelStockQty.Name = "LabelStockQty"
        Me.LabelStockQty.Size = New System.Drawing.Size(70, 21)
        Me.LabelStockQty.Text = "Stock Qty"
        'TextBoxStockQty
        Me.TextBoxStockQty.Location = New System.Drawing.Point(544, 90)
        Me.TextBoxStockQty.Name = "TextBoxStockQty"
        Me.TextBoxStockQty.Size = New System.Drawing.Size(80, 21)
        Me.TextBoxStockQty.TabIndex = 15
        Me.TextBoxStockQty.ReadOnly = True
        'TabControlCN
        Me.TabControlCN.Controls.Add(Me.TabPage1)
        Me.TabControlCN.Controls.Add(Me.TabPage2)
        Me.TabControlCN.Controls.Add(Me.TabPage3)
        Me.TabControlCN.Location = New System.Drawing.Point(12, 124)
        Me.TabControlCN.Name = "TabControlCN"
        Me.TabControlCN.Size = New System.Drawing.Size(976, 300)
        Me.TabControlCN.TabIndex = 16
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GridDetails)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 17
        Me.TabPage1.Text = "Details"
        'GridDetails
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.TabIndex = 18
        Me.GridDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetails.MaxCols = 33
        Me.GridDetails.MaxRows = 20
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GrdOtherCharges)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 19
        Me.TabPage2.Text = "Other Charges"
        'GrdOtherCharges
        Me.GrdOtherCharges.Name = "GrdOtherCharges"
        Me.GrdOtherCharges.TabIndex = 20
        Me.GrdOtherCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOtherCharges.MaxCols = 4
        Me.GrdOtherCharges.MaxRows = 4
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GrdBillRef)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 21
        Me.TabPage3.Text = "Bill Reference"
        'GrdBillRef
        Me.GrdBillRef.Name = "GrdBillRef"
        Me.GrdBillRef.TabIndex = 22
        Me.GrdBillRef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdBillRef.MaxCols = 8
        Me.GrdBillRef.MaxRows = 1
        'TextBoxTotalAmount
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(12, 432)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTotalAmount.TabIndex = 23
        Me.TextBoxTotalAmount.ReadOnly = True
        'TextBoxDiscount
        Me.TextBoxDiscount.Location = New System.Drawing.Point(118, 432)
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxDiscount.TabIndex = 24
        Me.TextBoxDiscount.ReadOnly = True
        'txtDutyAmt
        Me.txtDutyAmt.Location = New System.Drawing.Point(224, 432)
        Me.txtDutyAmt.Name = "txtDutyAmt"
        Me.txtDutyAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtDutyAmt.TabIndex = 25
        Me.txtDutyAmt.ReadOnly = True
        'txtCGSTAmt
        Me.txtCGSTAmt.Location = New System.Drawing.Point(330, 432)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtCGSTAmt.TabIndex = 26
        Me.txtCGSTAmt.ReadOnly = True
        'txtSGSTAmt
        Me.txtSGSTAmt.Location = New System.Drawing.Point(436, 432)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtSGSTAmt.TabIndex = 27
        Me.txtSGSTAmt.ReadOnly = True
        'txtIGSTAmt
        Me.txtIGSTAmt.Location = New System.Drawing.Point(542, 432)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtIGSTAmt.TabIndex = 28
        Me.txtIGSTAmt.ReadOnly = True
        'TxtOtherChargeAct
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(648, 432)
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(100, 21)
        Me.TxtOtherChargeAct.TabIndex = 29
        Me.TxtOtherChargeAct.ReadOnly = True
        'TextBoxCreditDiscount
        Me.TextBoxCreditDiscount.Location = New System.Drawing.Point(754, 432)
        Me.TextBoxCreditDiscount.Name = "TextBoxCreditDiscount"
        Me.TextBoxCreditDiscount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxCreditDiscount.TabIndex = 30
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(12, 459)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(85, 21)
        Me.CheckBoxRoundoff.TabIndex = 31
        Me.CheckBoxRoundoff.Text = "Round Off"
        'cmbRoundOff
        Me.cmbRoundOff.Location = New System.Drawing.Point(103, 459)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(45, 21)
        Me.cmbRoundOff.TabIndex = 32
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundOff
        Me.txtRoundOff.Location = New System.Drawing.Point(154, 459)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(70, 21)
        Me.txtRoundOff.TabIndex = 33
        'TextBoxNetAmount
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(230, 459)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(110, 21)
        Me.TextBoxNetAmount.TabIndex = 34
        Me.TextBoxNetAmount.ReadOnly = True
        'txtAmountAED
        Me.txtAmountAED.Location = New System.Drawing.Point(346, 459)
        Me.txtAmountAED.Name = "txtAmountAED"
        Me.txtAmountAED.Size = New System.Drawing.Size(100, 21)
        Me.txtAmountAED.TabIndex = 35
        Me.txtAmountAED.ReadOnly = True
        'TxtOtherCharge
        Me.TxtOtherCharge.Location = New System.Drawing.Point(452, 459)
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.Size = New System.Drawing.Size(100, 21)
        Me.TxtOtherCharge.TabIndex = 36
        Me.TxtOtherCharge.ReadOnly = True
        'TextBoxRefTotal
        Me.TextBoxRefTotal.Location = New System.Drawing.Point(558, 459)
        Me.TextBoxRefTotal.Name = "TextBoxRefTotal"
        Me.TextBoxRefTotal.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxRefTotal.TabIndex = 37
        Me.TextBoxRefTotal.ReadOnly = True
        'TxtBalAmt
        Me.TxtBalAmt.Location = New System.Drawing.Point(664, 459)
        Me.TxtBalAmt.Name = "TxtBalAmt"
        Me.TxtBalAmt.Size = New System.Drawing.Size(100, 21)
        Me.TxtBalAmt.TabIndex = 38
        Me.TxtBalAmt.ReadOnly = True
        'PnlStockDtls
        Me.PnlStockDtls.Controls.Add(Me.label17)
        Me.PnlStockDtls.Controls.Add(Me.GridStock)
        Me.PnlStockDtls.Location = New System.Drawing.Point(300, 150)
        Me.PnlStockDtls.Name = "PnlStockDtls"
        Me.PnlStockDtls.Size = New System.Drawing.Size(410, 174)
        Me.PnlStockDtls.TabIndex = 39
        Me.PnlStockDtls.BackColor = System.Drawing.Color.SkyBlue
        Me.PnlStockDtls.Visible = False
        'label17
        Me.label17.Location = New System.Drawing.Point(6, 6)
        Me.label17.Name = "label17"
        Me.label17.Size = New System.Drawing.Size(200, 15)
        Me.label17.Text = "Warehouse Wise Stock"
        'GridStock
        Me.GridStock.Location = New System.Drawing.Point(6, 26)
        Me.GridStock.Name = "GridStock"
        Me.GridStock.Size = New System.Drawing.Size(396, 140)
        Me.GridStock.TabIndex = 40
        Me.GridStock.MaxCols = 3
        Me.GridStock.MaxRows = 1
        'imgIcon
        Me.imgIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgIcon.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        'FormMaterialReturnfromcustomer
        Me.ClientSize = New System.Drawing.Size(1000, 495)
        Me.Controls.Add(Me.PnlStockDtls)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.TextBoxMRNo)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(Me.LabelNameError)
        Me.Controls.Add(Me.ComboBoxBillType)
        Me.Controls.Add(Me.TextboxGRNNo)
        Me.Controls.Add(Me.TxtSalesBillNo)
        Me.Controls.Add(Me.DateTimePickerMRNoDt)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.TxtWarehouse)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.GrpInvoiceType)
        Me.Controls.Add(Me.txtRegType)
        Me.Controls.Add(Me.txtStateCode)
        Me.Controls.Add(Me.ChckboxIgstapplicable)
        Me.Controls.Add(Me.LabelStockQty)
        Me.Controls.Add(Me.TextBoxStockQty)
        Me.Controls.Add(Me.TabControlCN)
        Me.Controls.Add(Me.TextBoxTotalAmount)
        Me.Controls.Add(Me.TextBoxDiscount)
        Me.Controls.Add(Me.txtDutyAmt)
        Me.Controls.Add(Me.txtCGSTAmt)
        Me.Controls.Add(Me.txtSGSTAmt)
        Me.Controls.Add(Me.txtIGSTAmt)
        Me.Controls.Add(Me.TxtOtherChargeAct)
        Me.Controls.Add(Me.TextBoxCreditDiscount)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.cmbRoundOff)
        Me.Controls.Add(Me.txtRoundOff)
        Me.Controls.Add(Me.TextBoxNetAmount)
        Me.Controls.Add(Me.txtAmountAED)
        Me.Controls.Add(Me.TxtOtherCharge)
        Me.Controls.Add(Me.TextBoxRefTotal)
        Me.Controls.Add(Me.TxtBalAmt)
        Me.KeyPreview = True
        Me.Name = "FormMaterialReturnfromcustomer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Return"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdBillRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlStockDtls.ResumeLayout(False)
        Me.PnlStockDtls.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControlCN.ResumeLayout(False)
        Me.GrpInvoiceType.ResumeLayout(False)
        Me.GrpInvoiceType.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
