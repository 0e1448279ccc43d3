Namespace ELMEVEX
Partial Class FormPurchaseOrder
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread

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
        Me.TextboxPoNo = New System.Windows.Forms.TextBox()
        Me.DateTimePickerPoDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxSupplierCode = New System.Windows.Forms.TextBox()
        Me.TextBoxSupplierName = New System.Windows.Forms.TextBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.txtRegType = New System.Windows.Forms.TextBox()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.DTPDelivery = New System.Windows.Forms.DateTimePicker()
        Me.cbPaymentTerms = New System.Windows.Forms.ComboBox()
        Me.txtShipTo = New System.Windows.Forms.TextBox()
        Me.GrpInvoiceType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtImport = New System.Windows.Forms.RadioButton()
        Me.ChckApproval = New System.Windows.Forms.CheckBox()
        Me.ApprovedDate = New System.Windows.Forms.DateTimePicker()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.TextBoxRemark = New System.Windows.Forms.TextBox()
        Me.txtRemarks2 = New System.Windows.Forms.TextBox()
        Me.txtRemarks3 = New System.Windows.Forms.TextBox()
        Me.txtRemarks4 = New System.Windows.Forms.TextBox()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxDiscount = New System.Windows.Forms.TextBox()
        Me.txtExcise = New System.Windows.Forms.TextBox()
        Me.TextBoxCstAmount = New System.Windows.Forms.TextBox()
        Me.txtCGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtSGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtIGSTAmt = New System.Windows.Forms.TextBox()
        Me.txtAmountAED = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.CmbRoundoff = New System.Windows.Forms.ComboBox()
        Me.txtRoundAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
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
        'TextboxPoNo
        Me.TextboxPoNo.Location = New System.Drawing.Point(12, 50)
        Me.TextboxPoNo.Name = "TextboxPoNo"
        Me.TextboxPoNo.Size = New System.Drawing.Size(90, 21)
        Me.TextboxPoNo.TabIndex = 0
        'DateTimePickerPoDate
        Me.DateTimePickerPoDate.Location = New System.Drawing.Point(108, 50)
        Me.DateTimePickerPoDate.Name = "DateTimePickerPoDate"
        Me.DateTimePickerPoDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerPoDate.TabIndex = 1
        Me.DateTimePickerPoDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxSupplierCode
        Me.TextBoxSupplierCode.Location = New System.Drawing.Point(224, 50)
        Me.TextBoxSupplierCode.Name = "TextBoxSupplierCode"
        Me.TextBoxSupplierCode.Size = New System.Drawing.Size(80, 21)
        Me.TextBoxSupplierCode.TabIndex = 2
        'TextBoxSupplierName
        Me.TextBoxSupplierName.Location = New System.Drawing.Point(310, 50)
        Me.TextBoxSupplierName.Name = "TextBoxSupplierName"
        Me.TextBoxSupplierName.Size = New System.Drawing.Size(260, 21)
        Me.TextBoxSupplierName.TabIndex = 3
        'CmbState
        Me.CmbState.Location = New System.Drawing.Point(576, 50)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(150, 21)
        Me.CmbState.TabIndex = 4
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        'txtStateCode
        Me.txtStateCode.Location = New System.Drawing.Point(732, 50)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(40, 21)
        Me.txtStateCode.TabIndex = 5
        Me.txtStateCode.ReadOnly = True
        'txtRegType
        Me.txtRegType.Location = New System.Drawing.Point(778, 50)
        Me.txtRegType.Name = "txtRegType"
        Me.txtRegType.Size = New System.Drawing.Size(84, 21)
        Me.txtRegType.TabIndex = 6
        Me.txtRegType.ReadOnly = True
        'txtCurrency
        Me.txtCurrency.Location = New System.Drawing.Point(868, 50)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(60, 21)
        Me.txtCurrency.TabIndex = 7
        Me.txtCurrency.ReadOnly = True
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(934, 50)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(54, 21)
        Me.txtExRate.TabIndex = 8
        'DTPDelivery
        Me.DTPDelivery.Location = New System.Drawing.Point(12, 78)
        Me.DTPDelivery.Name = "DTPDelivery"
        Me.DTPDelivery.Size = New System.Drawing.Size(110, 21)
        Me.DTPDelivery.TabIndex = 9
        Me.DTPDelivery.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'cbPaymentTerms
        Me.cbPaymentTerms.Location = New System.Drawing.Point(128, 78)
        Me.cbPaymentTerms.Name = "cbPaymentTerms"
        Me.cbPaymentTerms.Size = New System.Drawing.Size(176, 21)
        Me.cbPaymentTerms.TabIndex = 10
        'txtShipTo
        Me.txtShipTo.Location = New System.Drawing.Point(310, 78)
        Me.txtShipTo.Name = "txtShipTo"
        Me.txtShipTo.Size = New System.Drawing.Size(160, 21)
        Me.txtShipTo.TabIndex = 11
        'GrpInvoiceType
        Me.GrpInvoiceType.Controls.Add(Me.RbtLocal)
        Me.GrpInvoiceType.Controls.Add(Me.RbtImport)
        Me.GrpInvoiceType.Location = New System.Drawing.Point(476, 72)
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
        'ChckApproval
        Me.ChckApproval.Location = New System.Drawing.Point(642, 78)
        Me.ChckApproval.Name = "ChckApproval"
        Me.ChckApproval.Size = New System.Drawing.Size(80, 21)
        Me.ChckApproval.TabIndex = 13
        Me.ChckApproval.Text = "Approved"
        'ApprovedDate
        Me.ApprovedDate.Location = New System.Drawing.Point(728, 78)
        Me.ApprovedDate.Name = "ApprovedDate"
        Me.ApprovedDate.Size = New System.Drawing.Size(110, 21)
        Me.ApprovedDate.TabIndex = 14
        Me.ApprovedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'GridDetails
        Me.GridDetails.Location = New System.Drawing.Point(12, 118)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(976, 280)
        Me.GridDetails.TabIndex = 15
        Me.GridDetails.MaxCols = 24
        Me.GridDetails.MaxRows = 1
        'TextBoxRemark
        Me.TextBoxRemark.Location = New System.Drawing.Point(12, 406)
        Me.TextBoxRemark.Name = "TextBoxRemark"
        Me.TextBoxRemark.Size = New System.Drawing.Size(240, 21)
        Me.TextBoxRemark.TabIndex = 16
        'txtRemarks2
        Me.txtRemarks2.Location = New System.Drawing.Point(258, 406)
        Me.txtRemarks2.Name = "txtRemarks2"
        Me.txtRemarks2.Size = New System.Drawing.Size(240, 21)
        Me.txtRemarks2.TabIndex = 17
        'txtRemarks3
        Me.txtRemarks3.Location = New System.Drawing.Point(12, 434)
        Me.txtRemarks3.Name = "txtRemarks3"
        Me.txtRemarks3.Size = New System.Drawing.Size(240, 21)
        Me.txtRemarks3.TabIndex = 18
        'txtRemarks4
        Me.txtRemarks4.Location = New System.Drawing.Point(258, 434)
        Me.txtRemarks4.Name = "txtRemarks4"
        Me.txtRemarks4.Size = New System.Drawing.Size(240, 21)
        Me.txtRemarks4.TabIndex = 19
        'TextBoxTotalAmount
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(504, 406)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxTotalAmount.TabIndex = 20
        Me.TextBoxTotalAmount.ReadOnly = True
        'TextBoxDiscount
        Me.TextBoxDiscount.Location = New System.Drawing.Point(600, 406)
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxDiscount.TabIndex = 21
        Me.TextBoxDiscount.ReadOnly = True
        'txtExcise
        Me.txtExcise.Location = New System.Drawing.Point(696, 406)
        Me.txtExcise.Name = "txtExcise"
        Me.txtExcise.Size = New System.Drawing.Size(90, 21)
        Me.txtExcise.TabIndex = 22
        Me.txtExcise.ReadOnly = True
        'TextBoxCstAmount
        Me.TextBoxCstAmount.Location = New System.Drawing.Point(792, 406)
        Me.TextBoxCstAmount.Name = "TextBoxCstAmount"
        Me.TextBoxCstAmount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxCstAmount.TabIndex = 23
        Me.TextBoxCstAmount.ReadOnly = True
        'txtCGSTAmt
        Me.txtCGSTAmt.Location = New System.Drawing.Point(504, 434)
        Me.txtCGSTAmt.Name = "txtCGSTAmt"
        Me.txtCGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtCGSTAmt.TabIndex = 24
        Me.txtCGSTAmt.ReadOnly = True
        'txtSGSTAmt
        Me.txtSGSTAmt.Location = New System.Drawing.Point(600, 434)
        Me.txtSGSTAmt.Name = "txtSGSTAmt"
        Me.txtSGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtSGSTAmt.TabIndex = 25
        Me.txtSGSTAmt.ReadOnly = True
        'txtIGSTAmt
        Me.txtIGSTAmt.Location = New System.Drawing.Point(696, 434)
        Me.txtIGSTAmt.Name = "txtIGSTAmt"
        Me.txtIGSTAmt.Size = New System.Drawing.Size(90, 21)
        Me.txtIGSTAmt.TabIndex = 26
        Me.txtIGSTAmt.ReadOnly = True
        'txtAmountAED
        Me.txtAmountAED.Location = New System.Drawing.Point(792, 434)
        Me.txtAmountAED.Name = "txtAmountAED"
        Me.txtAmountAED.Size = New System.Drawing.Size(90, 21)
        Me.txtAmountAED.TabIndex = 27
        Me.txtAmountAED.ReadOnly = True
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(504, 462)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(90, 21)
        Me.CheckBoxRoundoff.TabIndex = 28
        Me.CheckBoxRoundoff.Text = "Round Off"
        'CmbRoundoff
        Me.CmbRoundoff.Location = New System.Drawing.Point(600, 462)
        Me.CmbRoundoff.Name = "CmbRoundoff"
        Me.CmbRoundoff.Size = New System.Drawing.Size(40, 21)
        Me.CmbRoundoff.TabIndex = 29
        Me.CmbRoundoff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRoundoff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundAmt
        Me.txtRoundAmt.Location = New System.Drawing.Point(646, 462)
        Me.txtRoundAmt.Name = "txtRoundAmt"
        Me.txtRoundAmt.Size = New System.Drawing.Size(60, 21)
        Me.txtRoundAmt.TabIndex = 30
        'TextBoxNetAmount
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(888, 462)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxNetAmount.TabIndex = 31
        Me.TextBoxNetAmount.ReadOnly = True
        'FormPurchaseOrder
        Me.ClientSize = New System.Drawing.Size(1000, 495)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.TextboxPoNo)
        Me.Controls.Add(Me.DateTimePickerPoDate)
        Me.Controls.Add(Me.TextBoxSupplierCode)
        Me.Controls.Add(Me.TextBoxSupplierName)
        Me.Controls.Add(Me.CmbState)
        Me.Controls.Add(Me.txtStateCode)
        Me.Controls.Add(Me.txtRegType)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.DTPDelivery)
        Me.Controls.Add(Me.cbPaymentTerms)
        Me.Controls.Add(Me.txtShipTo)
        Me.Controls.Add(Me.GrpInvoiceType)
        Me.Controls.Add(Me.ChckApproval)
        Me.Controls.Add(Me.ApprovedDate)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.TextBoxRemark)
        Me.Controls.Add(Me.txtRemarks2)
        Me.Controls.Add(Me.txtRemarks3)
        Me.Controls.Add(Me.txtRemarks4)
        Me.Controls.Add(Me.TextBoxTotalAmount)
        Me.Controls.Add(Me.TextBoxDiscount)
        Me.Controls.Add(Me.txtExcise)
        Me.Controls.Add(Me.TextBoxCstAmount)
        Me.Controls.Add(Me.txtCGSTAmt)
        Me.Controls.Add(Me.txtSGSTAmt)
        Me.Controls.Add(Me.txtIGSTAmt)
        Me.Controls.Add(Me.txtAmountAED)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.CmbRoundoff)
        Me.Controls.Add(Me.txtRoundAmt)
        Me.Controls.Add(Me.TextBoxNetAmount)
        Me.KeyPreview = True
        Me.Name = "FormPurchaseOrder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Order"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInvoiceType.ResumeLayout(False)
        Me.GrpInvoiceType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
