Namespace ELMEVEX
Partial Class FormPurchaseReceipt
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
        Me.TextboxGRNo = New System.Windows.Forms.TextBox()
        Me.DTGRDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxsupplierName = New System.Windows.Forms.TextBox()
        Me.TextBoxDCNo = New System.Windows.Forms.TextBox()
        Me.DTDCDate = New System.Windows.Forms.DateTimePicker()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.TextBoxRemark = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.GrpInvoiceType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtImport = New System.Windows.Forms.RadioButton()
        Me.LabelPaymentCaption = New System.Windows.Forms.Label()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxDiscount = New System.Windows.Forms.TextBox()
        Me.txtExcise = New System.Windows.Forms.TextBox()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxCstAmount = New System.Windows.Forms.TextBox()
        Me.txtLandingCost = New System.Windows.Forms.TextBox()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.CmbRoundoff = New System.Windows.Forms.ComboBox()
        Me.txtRoundAmt = New System.Windows.Forms.TextBox()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.txtAmtAED = New System.Windows.Forms.TextBox()
        Me.txtDiscAED = New System.Windows.Forms.TextBox()
        Me.txtVatAED = New System.Windows.Forms.TextBox()
        Me.txtNetAED = New System.Windows.Forms.TextBox()
        Me.GrpInvoiceType.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Wrappable = False
        'ToolBarButton1
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        'ToolBarButton2
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        'ToolBarButton3
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        'ToolBarButton4
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        'ToolBarButton5
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        'ToolBarButton6
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        'ToolBarButton7
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        'ToolBarButton8
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        'ToolBarButton9
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        'ToolBarButton10
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "&Print"
        'TextboxGRNo
        Me.TextboxGRNo.Location = New System.Drawing.Point(12, 50)
        Me.TextboxGRNo.Name = "TextboxGRNo"
        Me.TextboxGRNo.Size = New System.Drawing.Size(90, 21)
        Me.TextboxGRNo.TabIndex = 0
        'DTGRDate
        Me.DTGRDate.Location = New System.Drawing.Point(108, 50)
        Me.DTGRDate.Name = "DTGRDate"
        Me.DTGRDate.Size = New System.Drawing.Size(110, 21)
        Me.DTGRDate.TabIndex = 1
        Me.DTGRDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxsupplierName
        Me.TextBoxsupplierName.Location = New System.Drawing.Point(224, 50)
        Me.TextBoxsupplierName.Name = "TextBoxsupplierName"
        Me.TextBoxsupplierName.Size = New System.Drawing.Size(260, 21)
        Me.TextBoxsupplierName.TabIndex = 2
        'TextBoxDCNo
        Me.TextBoxDCNo.Location = New System.Drawing.Point(490, 50)
        Me.TextBoxDCNo.Name = "TextBoxDCNo"
        Me.TextBoxDCNo.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxDCNo.TabIndex = 3
        'DTDCDate
        Me.DTDCDate.Location = New System.Drawing.Point(586, 50)
        Me.DTDCDate.Name = "DTDCDate"
        Me.DTDCDate.Size = New System.Drawing.Size(110, 21)
        Me.DTDCDate.TabIndex = 4
        Me.DTDCDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'CmbState
        Me.CmbState.Location = New System.Drawing.Point(702, 50)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(150, 21)
        Me.CmbState.TabIndex = 5
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        'txtStateCode
        Me.txtStateCode.Location = New System.Drawing.Point(858, 50)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(40, 21)
        Me.txtStateCode.TabIndex = 6
        Me.txtStateCode.ReadOnly = True
        'txtRegType
        Me.txtRegType.Location = New System.Drawing.Point(904, 50)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Size = New System.Drawing.Size(84, 21)
        Me.txtRegType.TabIndex = 7
        Me.txtRegType.ReadOnly = True
        'CmbType
        Me.CmbType.Location = New System.Drawing.Point(12, 78)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.Size = New System.Drawing.Size(150, 21)
        Me.CmbType.TabIndex = 8
        Me.CmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbType.Items.AddRange(New Object() {"Receipt Against PO", "General Receipt"})
        'TxtWarehouse
        Me.TxtWarehouse.Location = New System.Drawing.Point(168, 78)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(160, 21)
        Me.TxtWarehouse.TabIndex = 9
        'TextBoxRemark
        Me.TextBoxRemark.Location = New System.Drawing.Point(334, 78)
        Me.TextBoxRemark.Name = "TextBoxRemark"
        Me.TextBoxRemark.Size = New System.Drawing.Size(250, 21)
        Me.TextBoxRemark.TabIndex = 10
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(590, 78)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(60, 21)
        Me.txtExRate.TabIndex = 11
        'GrpInvoiceType
        Me.GrpInvoiceType.Controls.Add(Me.RbtLocal)
        Me.GrpInvoiceType.Controls.Add(Me.RbtImport)
        Me.GrpInvoiceType.Location = New System.Drawing.Point(656, 72)
        Me.GrpInvoiceType.Name = "GrpInvoiceType"
        Me.GrpInvoiceType.Size = New System.Drawing.Size(160, 40)
        Me.GrpInvoiceType.TabIndex = 12
        Me.GrpInvoiceType.Text = "Invoice Type"
        'RbtLocal
        Me.RbtLocal.Location = New System.Drawing.Point(8, 15)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(60, 20)
        Me.RbtLocal.TabIndex = 0
        Me.RbtLocal.Checked = True
        Me.RbtLocal.Text = "Local"
        'RbtImport
        Me.RbtImport.Location = New System.Drawing.Point(76, 15)
        Me.RbtImport.Name = "RbtImport"
        Me.RbtImport.Size = New System.Drawing.Size(70, 20)
        Me.RbtImport.TabIndex = 1
        Me.RbtImport.Text = "Import"
        'LabelPaymentCaption
        Me.LabelPaymentCaption.Location = New System.Drawing.Point(12, 112)
        Me.LabelPaymentCaption.Name = "LabelPaymentCaption"
        Me.LabelPaymentCaption.Size = New System.Drawing.Size(600, 18)
        Me.LabelPaymentCaption.TabIndex = 13
        Me.LabelPaymentCaption.ForeColor = System.Drawing.Color.Red
        Me.LabelPaymentCaption.Visible = False
        'GridDetails
        Me.GridDetails.Location = New System.Drawing.Point(12, 132)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(976, 280)
        Me.GridDetails.TabIndex = 14
        Me.GridDetails.MaxCols = 39
        Me.GridDetails.MaxRows = 1
        'TextBoxTotalAmount
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(12, 420)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTotalAmount.TabIndex = 15
        Me.TextBoxTotalAmount.ReadOnly = True
        'TextBoxDiscount
        Me.TextBoxDiscount.Location = New System.Drawing.Point(118, 420)
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxDiscount.TabIndex = 16
        Me.TextBoxDiscount.ReadOnly = True
        'txtExcise
        Me.txtExcise.Location = New System.Drawing.Point(214, 420)
        Me.txtExcise.Name = "txtExcise"
        Me.txtExcise.Size = New System.Drawing.Size(90, 21)
        Me.txtExcise.TabIndex = 17
        Me.txtExcise.ReadOnly = True
        'txtCGSTAmt
        Me.txtCGSTAmt.Location = New System.Drawing.Point(310, 420)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtCGSTAmt.TabIndex = 18
        Me.txtCGSTAmt.ReadOnly = True
        'txtSGSTAmt
        Me.txtSGSTAmt.Location = New System.Drawing.Point(406, 420)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtSGSTAmt.TabIndex = 19
        Me.txtSGSTAmt.ReadOnly = True
        'txtIGSTAmt
        Me.txtIGSTAmt.Location = New System.Drawing.Point(502, 420)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtIGSTAmt.TabIndex = 20
        Me.txtIGSTAmt.ReadOnly = True
        'TextBoxCstAmount
        Me.TextBoxCstAmount.Location = New System.Drawing.Point(598, 420)
        Me.TextBoxCstAmount.Name = "TextBoxCstAmount"
        Me.TextBoxCstAmount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxCstAmount.TabIndex = 21
        Me.TextBoxCstAmount.ReadOnly = True
        'txtLandingCost
        Me.txtLandingCost.Location = New System.Drawing.Point(694, 420)
        Me.txtLandingCost.Name = "txtLandingCost"
        Me.txtLandingCost.Size = New System.Drawing.Size(90, 21)
        Me.txtLandingCost.TabIndex = 22
        'TextBoxNetAmount
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(790, 420)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxNetAmount.TabIndex = 23
        Me.TextBoxNetAmount.ReadOnly = True
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(12, 448)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(90, 21)
        Me.CheckBoxRoundoff.TabIndex = 24
        Me.CheckBoxRoundoff.Text = "Round Off"
        'CmbRoundoff
        Me.CmbRoundoff.Location = New System.Drawing.Point(108, 448)
        Me.CmbRoundoff.Name = "CmbRoundoff"
        Me.CmbRoundoff.Size = New System.Drawing.Size(40, 21)
        Me.CmbRoundoff.TabIndex = 25
        Me.CmbRoundoff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRoundoff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundAmt
        Me.txtRoundAmt.Location = New System.Drawing.Point(154, 448)
        Me.txtRoundAmt.Name = "txtRoundAmt"
        Me.txtRoundAmt.Size = New System.Drawing.Size(60, 21)
        Me.txtRoundAmt.TabIndex = 26
        'txtTotalQty
        Me.txtTotalQty.Location = New System.Drawing.Point(220, 448)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(90, 21)
        Me.txtTotalQty.TabIndex = 27
        Me.txtTotalQty.ReadOnly = True
        'txtAmtAED
        Me.txtAmtAED.Location = New System.Drawing.Point(406, 448)
        Me.txtAmtAED.Name = "txtAmtAED"
        Me.txtAmtAED.Size = New System.Drawing.Size(90, 21)
        Me.txtAmtAED.TabIndex = 28
        Me.txtAmtAED.ReadOnly = True
        'txtDiscAED
        Me.txtDiscAED.Location = New System.Drawing.Point(502, 448)
        Me.txtDiscAED.Name = "txtDiscAED"
        Me.txtDiscAED.Size = New System.Drawing.Size(90, 21)
        Me.txtDiscAED.TabIndex = 29
        Me.txtDiscAED.ReadOnly = True
        'txtVatAED
        Me.txtVatAED.Location = New System.Drawing.Point(598, 448)
        Me.txtVatAED.Name = "txtVatAED"
        Me.txtVatAED.Size = New System.Drawing.Size(90, 21)
        Me.txtVatAED.TabIndex = 30
        Me.txtVatAED.ReadOnly = True
        'txtNetAED
        Me.txtNetAED.Location = New System.Drawing.Point(790, 448)
        Me.txtNetAED.Name = "txtNetAED"
        Me.txtNetAED.Size = New System.Drawing.Size(100, 21)
        Me.txtNetAED.TabIndex = 31
        Me.txtNetAED.ReadOnly = True
        'FormPurchaseReceipt
        Me.ClientSize = New System.Drawing.Size(1000, 480)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.TextboxGRNo)
        Me.Controls.Add(Me.DTGRDate)
        Me.Controls.Add(Me.TextBoxsupplierName)
        Me.Controls.Add(Me.TextBoxDCNo)
        Me.Controls.Add(Me.DTDCDate)
        Me.Controls.Add(Me.CmbState)
        Me.Controls.Add(Me.txtStateCode)
        Me.Controls.Add(Me.txtRegType)
        Me.Controls.Add(Me.CmbType)
        Me.Controls.Add(Me.TxtWarehouse)
        Me.Controls.Add(Me.TextBoxRemark)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.GrpInvoiceType)
        Me.Controls.Add(Me.LabelPaymentCaption)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.TextBoxTotalAmount)
        Me.Controls.Add(Me.TextBoxDiscount)
        Me.Controls.Add(Me.txtExcise)
        Me.Controls.Add(Me.txtCGSTAmt)
        Me.Controls.Add(Me.txtSGSTAmt)
        Me.Controls.Add(Me.txtIGSTAmt)
        Me.Controls.Add(Me.TextBoxCstAmount)
        Me.Controls.Add(Me.txtLandingCost)
        Me.Controls.Add(Me.TextBoxNetAmount)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.CmbRoundoff)
        Me.Controls.Add(Me.txtRoundAmt)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.txtAmtAED)
        Me.Controls.Add(Me.txtDiscAED)
        Me.Controls.Add(Me.txtVatAED)
        Me.Controls.Add(Me.txtNetAED)
        Me.KeyPreview = True
        Me.Name = "FormPurchaseReceipt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Receipt"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInvoiceType.ResumeLayout(False)
        Me.GrpInvoiceType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
