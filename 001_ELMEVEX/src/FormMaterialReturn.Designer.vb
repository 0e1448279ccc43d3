Namespace ELMEVEX
Partial Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer; plain layout of the controls the code uses.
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
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.LabelNameError = New System.Windows.Forms.Label()
        Me.ComboBoxBillType = New System.Windows.Forms.ComboBox()
        Me.TxtPurNo = New System.Windows.Forms.TextBox()
        Me.TextBoxMRNo = New System.Windows.Forms.TextBox()
        Me.DateTimePickerMRNoDt = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.TxtPurchaseBillNo = New System.Windows.Forms.TextBox()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtImport = New System.Windows.Forms.RadioButton()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.ChckboxIgstapplicable = New System.Windows.Forms.CheckBox()
        Me.LabelStockQty = New System.Windows.Forms.Label()
        Me.TextBoxStockQty = New System.Windows.Forms.TextBox()
        Me.TabControlDN = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GrdOtherCharges = New AxFPUSpreadADO.AxfpSpread()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GrdBillRef = New AxFPUSpreadADO.AxfpSpread()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxDiscount = New System.Windows.Forms.TextBox()
        Me.txtExciseAmt = New System.Windows.Forms.TextBox()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.TxtOtherChargeAct = New System.Windows.Forms.TextBox()
        Me.txtDebitDisc = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.cmbRoundOff = New System.Windows.Forms.ComboBox()
        Me.txtRoundOff = New System.Windows.Forms.TextBox()
        Me.lblRoundoff = New System.Windows.Forms.Label()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.txtAmountAED = New System.Windows.Forms.TextBox()
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox()
        Me.TextBoxRefTotal = New System.Windows.Forms.TextBox()
        Me.TxtBalAmt = New System.Windows.Forms.TextBox()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdBillRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlDN.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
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
        'TextBoxName
        Me.TextBoxName.Location = New System.Drawing.Point(12, 50)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(240, 21)
        Me.TextBoxName.TabIndex = 0
        'LabelNameError
        Me.LabelNameError.Location = New System.Drawing.Point(258, 50)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(15, 21)
        Me.LabelNameError.Text = "*"
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        'ComboBoxBillType
        Me.ComboBoxBillType.Location = New System.Drawing.Point(279, 50)
        Me.ComboBoxBillType.Name = "ComboBoxBillType"
        Me.ComboBoxBillType.Size = New System.Drawing.Size(160, 21)
        Me.ComboBoxBillType.TabIndex = 1
        Me.ComboBoxBillType.Items.AddRange(New Object() {"Against Purchase Bill", "New Ref"})
        'TxtPurNo
        Me.TxtPurNo.Location = New System.Drawing.Point(445, 50)
        Me.TxtPurNo.Name = "TxtPurNo"
        Me.TxtPurNo.Size = New System.Drawing.Size(100, 21)
        Me.TxtPurNo.TabIndex = 2
        'TextBoxMRNo
        Me.TextBoxMRNo.Location = New System.Drawing.Point(657, 50)
        Me.TextBoxMRNo.Name = "TextBoxMRNo"
        Me.TextBoxMRNo.Size = New System.Drawing.Size(90, 21)
        'DateTimePickerMRNoDt
        Me.DateTimePickerMRNoDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerMRNoDt.Location = New System.Drawing.Point(753, 50)
        Me.DateTimePickerMRNoDt.Name = "DateTimePickerMRNoDt"
        Me.DateTimePickerMRNoDt.Size = New System.Drawing.Size(100, 21)
        'TextBoxRemarks
        Me.TextBoxRemarks.Location = New System.Drawing.Point(657, 90)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(300, 21)
        'TxtPurchaseBillNo
        Me.TxtPurchaseBillNo.Location = New System.Drawing.Point(551, 50)
        Me.TxtPurchaseBillNo.Name = "TxtPurchaseBillNo"
        Me.TxtPurchaseBillNo.Size = New System.Drawing.Size(100, 21)
        Me.TxtPurchaseBillNo.TabIndex = 3
        'TxtWarehouse
        Me.TxtWarehouse.Location = New System.Drawing.Point(657, 50)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(130, 21)
        Me.TxtWarehouse.TabIndex = 4
        'txtCurrency
        Me.txtCurrency.Location = New System.Drawing.Point(793, 50)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(60, 21)
        Me.txtCurrency.TabIndex = 5
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(859, 50)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(60, 21)
        Me.txtExRate.TabIndex = 6
        'RbtLocal
        Me.RbtLocal.Location = New System.Drawing.Point(12, 77)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(70, 21)
        Me.RbtLocal.TabIndex = 7
        Me.RbtLocal.Text = "Local"
        Me.RbtLocal.Checked = True
        'RbtImport
        Me.RbtImport.Location = New System.Drawing.Point(88, 77)
        Me.RbtImport.Name = "RbtImport"
        Me.RbtImport.Size = New System.Drawing.Size(70, 21)
        Me.RbtImport.TabIndex = 8
        Me.RbtImport.Text = "Import"
        'txtRegType
        Me.txtRegType.Location = New System.Drawing.Point(164, 77)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Size = New System.Drawing.Size(80, 21)
        Me.txtRegType.TabIndex = 9
        'txtStateCode
        Me.txtStateCode.Location = New System.Drawing.Point(250, 77)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(50, 21)
        Me.txtStateCode.TabIndex = 10
        'ChckboxIgstapplicable
        Me.ChckboxIgstapplicable.Location = New System.Drawing.Point(306, 77)
        Me.ChckboxIgstapplicable.Name = "ChckboxIgstapplicable"
        Me.ChckboxIgstapplicable.Size = New System.Drawing.Size(130, 21)
        Me.ChckboxIgstapplicable.TabIndex = 11
        Me.ChckboxIgstapplicable.Text = "IGST Applicable"
        'LabelStockQty
        Me.LabelStockQty.Location = New System.Drawing.Point(442, 77)
        Me.LabelStockQty.Name = "LabelStockQty"
        Me.LabelStockQty.Size = New System.Drawing.Size(70, 21)
        Me.LabelStockQty.Text = "Stock Qty"
        'TextBoxStockQty
        Me.TextBoxStockQty.Location = New System.Drawing.Point(518, 77)
        Me.TextBoxStockQty.Name = "TextBoxStockQty"
        Me.TextBoxStockQty.Size = New System.Drawing.Size(80, 21)
        Me.TextBoxStockQty.TabIndex = 12
        Me.TextBoxStockQty.ReadOnly = True
        'TabControlDN
        Me.TabControlDN.Controls.Add(Me.TabPage1)
        Me.TabControlDN.Controls.Add(Me.TabPage2)
        Me.TabControlDN.Controls.Add(Me.TabPage3)
        Me.TabControlDN.Location = New System.Drawing.Point(12, 104)
        Me.TabControlDN.Name = "TabControlDN"
        Me.TabControlDN.Size = New System.Drawing.Size(976, 300)
        Me.TabControlDN.TabIndex = 13
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GridDetails)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 14
        Me.TabPage1.Text = "Details"
        'GridDetails
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.TabIndex = 15
        Me.GridDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetails.MaxCols = 34
        Me.GridDetails.MaxRows = 20
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GrdOtherCharges)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 16
        Me.TabPage2.Text = "Other Charges"
        'GrdOtherCharges
        Me.GrdOtherCharges.Name = "GrdOtherCharges"
        Me.GrdOtherCharges.TabIndex = 17
        Me.GrdOtherCharges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdOtherCharges.MaxCols = 4
        Me.GrdOtherCharges.MaxRows = 4
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GrdBillRef)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 18
        Me.TabPage3.Text = "Bill Reference"
        'GrdBillRef
        Me.GrdBillRef.Name = "GrdBillRef"
        Me.GrdBillRef.TabIndex = 19
        Me.GrdBillRef.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdBillRef.MaxCols = 8
        Me.GrdBillRef.MaxRows = 1
        'TextBoxTotalAmount
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(12, 412)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTotalAmount.TabIndex = 20
        Me.TextBoxTotalAmount.ReadOnly = True
        'TextBoxDiscount
        Me.TextBoxDiscount.Location = New System.Drawing.Point(118, 412)
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxDiscount.TabIndex = 21
        Me.TextBoxDiscount.ReadOnly = True
        'txtExciseAmt
        Me.txtExciseAmt.Location = New System.Drawing.Point(224, 412)
        Me.txtExciseAmt.Name = "txtExciseAmt"
        Me.txtExciseAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtExciseAmt.TabIndex = 22
        Me.txtExciseAmt.ReadOnly = True
        'txtCGSTAmt
        Me.txtCGSTAmt.Location = New System.Drawing.Point(330, 412)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtCGSTAmt.TabIndex = 23
        Me.txtCGSTAmt.ReadOnly = True
        'txtSGSTAmt
        Me.txtSGSTAmt.Location = New System.Drawing.Point(436, 412)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtSGSTAmt.TabIndex = 24
        Me.txtSGSTAmt.ReadOnly = True
        'txtIGSTAmt
        Me.txtIGSTAmt.Location = New System.Drawing.Point(542, 412)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(100, 21)
        Me.txtIGSTAmt.TabIndex = 25
        Me.txtIGSTAmt.ReadOnly = True
        'TxtOtherChargeAct
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(648, 412)
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(100, 21)
        Me.TxtOtherChargeAct.TabIndex = 26
        Me.TxtOtherChargeAct.ReadOnly = True
        'txtDebitDisc
        Me.txtDebitDisc.Location = New System.Drawing.Point(754, 412)
        Me.txtDebitDisc.Name = "txtDebitDisc"
        Me.txtDebitDisc.Size = New System.Drawing.Size(100, 21)
        Me.txtDebitDisc.TabIndex = 27
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(12, 439)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(85, 21)
        Me.CheckBoxRoundoff.TabIndex = 28
        Me.CheckBoxRoundoff.Text = "Round Off"
        'cmbRoundOff
        Me.cmbRoundOff.Location = New System.Drawing.Point(103, 439)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(45, 21)
        Me.cmbRoundOff.TabIndex = 29
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundOff
        Me.txtRoundOff.Location = New System.Drawing.Point(154, 439)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(70, 21)
        Me.txtRoundOff.TabIndex = 30
        'lblRoundoff
        Me.lblRoundoff.Location = New System.Drawing.Point(230, 439)
        Me.lblRoundoff.Name = "lblRoundoff"
        Me.lblRoundoff.Size = New System.Drawing.Size(150, 21)
        Me.lblRoundoff.Text = ""
        'TextBoxNetAmount
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(386, 439)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(110, 21)
        Me.TextBoxNetAmount.TabIndex = 31
        Me.TextBoxNetAmount.ReadOnly = True
        'txtAmountAED
        Me.txtAmountAED.Location = New System.Drawing.Point(502, 439)
        Me.txtAmountAED.Name = "txtAmountAED"
        Me.txtAmountAED.Size = New System.Drawing.Size(100, 21)
        Me.txtAmountAED.TabIndex = 32
        Me.txtAmountAED.ReadOnly = True
        'TxtOtherCharge
        Me.TxtOtherCharge.Location = New System.Drawing.Point(608, 439)
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.Size = New System.Drawing.Size(100, 21)
        Me.TxtOtherCharge.TabIndex = 33
        Me.TxtOtherCharge.ReadOnly = True
        'TextBoxRefTotal
        Me.TextBoxRefTotal.Location = New System.Drawing.Point(714, 439)
        Me.TextBoxRefTotal.Name = "TextBoxRefTotal"
        Me.TextBoxRefTotal.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxRefTotal.TabIndex = 34
        Me.TextBoxRefTotal.ReadOnly = True
        'TxtBalAmt
        Me.TxtBalAmt.Location = New System.Drawing.Point(820, 439)
        Me.TxtBalAmt.Name = "TxtBalAmt"
        Me.TxtBalAmt.Size = New System.Drawing.Size(100, 21)
        Me.TxtBalAmt.TabIndex = 35
        Me.TxtBalAmt.ReadOnly = True
        'FormMaterialReturn
        Me.ClientSize = New System.Drawing.Size(1000, 475)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(Me.LabelNameError)
        Me.Controls.Add(Me.ComboBoxBillType)
        Me.Controls.Add(Me.TxtPurNo)
        Me.Controls.Add(Me.TextBoxMRNo)
        Me.Controls.Add(Me.DateTimePickerMRNoDt)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.TxtPurchaseBillNo)
        Me.Controls.Add(Me.TxtWarehouse)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.RbtLocal)
        Me.Controls.Add(Me.RbtImport)
        Me.Controls.Add(Me.txtRegType)
        Me.Controls.Add(Me.txtStateCode)
        Me.Controls.Add(Me.ChckboxIgstapplicable)
        Me.Controls.Add(Me.LabelStockQty)
        Me.Controls.Add(Me.TextBoxStockQty)
        Me.Controls.Add(Me.TabControlDN)
        Me.Controls.Add(Me.TextBoxTotalAmount)
        Me.Controls.Add(Me.TextBoxDiscount)
        Me.Controls.Add(Me.txtExciseAmt)
        Me.Controls.Add(Me.txtCGSTAmt)
        Me.Controls.Add(Me.txtSGSTAmt)
        Me.Controls.Add(Me.txtIGSTAmt)
        Me.Controls.Add(Me.TxtOtherChargeAct)
        Me.Controls.Add(Me.txtDebitDisc)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.cmbRoundOff)
        Me.Controls.Add(Me.txtRoundOff)
        Me.Controls.Add(Me.lblRoundoff)
        Me.Controls.Add(Me.TextBoxNetAmount)
        Me.Controls.Add(Me.txtAmountAED)
        Me.Controls.Add(Me.TxtOtherCharge)
        Me.Controls.Add(Me.TextBoxRefTotal)
        Me.Controls.Add(Me.TxtBalAmt)
        Me.KeyPreview = True
        Me.Name = "FormMaterialReturn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Return"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdBillRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControlDN.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
