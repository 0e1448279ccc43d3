Namespace ELMEVEX
Partial Class FormDeliveryChellan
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
        Me.TextboxDCNo = New System.Windows.Forms.TextBox()
        Me.DateTimePickerDCDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxCustomerCode = New System.Windows.Forms.TextBox()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.TextBoxCBranchName = New System.Windows.Forms.TextBox()
        Me.txtdepartment = New System.Windows.Forms.TextBox()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.txtContactPerson = New System.Windows.Forms.TextBox()
        Me.txtContactNo = New System.Windows.Forms.TextBox()
        Me.txtboxdistance = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.TextBoxDeliveryToCode = New System.Windows.Forms.TextBox()
        Me.TextBoxDeliveryToName = New System.Windows.Forms.TextBox()
        Me.ComboBoxInvoice = New System.Windows.Forms.ComboBox()
        Me.lblOrderNo = New System.Windows.Forms.Label()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.LabelPODate = New System.Windows.Forms.Label()
        Me.PoDateDatetimepicker = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxDC_PO_No = New System.Windows.Forms.TextBox()
        Me.DC_PO_Date = New System.Windows.Forms.DateTimePicker()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.txtExRate = New System.Windows.Forms.TextBox()
        Me.GrpInvoiceType = New System.Windows.Forms.GroupBox()
        Me.RbtLocal = New System.Windows.Forms.RadioButton()
        Me.RbtExport = New System.Windows.Forms.RadioButton()
        Me.ChkItemFromQuotation = New System.Windows.Forms.CheckBox()
        Me.ChkItemFromPI = New System.Windows.Forms.CheckBox()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.txtOrderedBy = New System.Windows.Forms.TextBox()
        Me.txtDispatchedBy = New System.Windows.Forms.TextBox()
        Me.CheckBoxRoundoff = New System.Windows.Forms.CheckBox()
        Me.cmbRoundOff = New System.Windows.Forms.ComboBox()
        Me.txtRoundOff = New System.Windows.Forms.TextBox()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.TextBoxTotalAmount = New System.Windows.Forms.TextBox()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpInvoiceType.SuspendLayout()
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
        'TextboxDCNo
        Me.TextboxDCNo.Location = New System.Drawing.Point(898, 50)
        Me.TextboxDCNo.Name = "TextboxDCNo"
        Me.TextboxDCNo.Size = New System.Drawing.Size(90, 21)
        Me.TextboxDCNo.TabIndex = 33
        'DateTimePickerDCDate
        Me.DateTimePickerDCDate.Location = New System.Drawing.Point(898, 77)
        Me.DateTimePickerDCDate.Name = "DateTimePickerDCDate"
        Me.DateTimePickerDCDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerDCDate.TabIndex = 34
        Me.DateTimePickerDCDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxCustomerCode
        Me.TextBoxCustomerCode.Location = New System.Drawing.Point(12, 50)
        Me.TextBoxCustomerCode.Name = "TextBoxCustomerCode"
        Me.TextBoxCustomerCode.Size = New System.Drawing.Size(80, 21)
        Me.TextBoxCustomerCode.TabIndex = 0
        'TextBoxName
        Me.TextBoxName.Location = New System.Drawing.Point(98, 50)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxName.TabIndex = 1
        'TextBoxBranch
        Me.TextBoxBranch.Location = New System.Drawing.Point(324, 50)
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.Size = New System.Drawing.Size(160, 21)
        Me.TextBoxBranch.TabIndex = 2
        'TextBoxCBranchName
        Me.TextBoxCBranchName.Location = New System.Drawing.Point(490, 50)
        Me.TextBoxCBranchName.Name = "TextBoxCBranchName"
        Me.TextBoxCBranchName.Size = New System.Drawing.Size(140, 21)
        Me.TextBoxCBranchName.TabIndex = 3
        'txtdepartment
        Me.txtdepartment.Location = New System.Drawing.Point(636, 50)
        Me.txtdepartment.Name = "txtdepartment"
        Me.txtdepartment.Size = New System.Drawing.Size(120, 21)
        Me.txtdepartment.TabIndex = 4
        'TxtWarehouse
        Me.TxtWarehouse.Location = New System.Drawing.Point(762, 50)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(130, 21)
        Me.TxtWarehouse.TabIndex = 5
        'txtContactPerson
        Me.txtContactPerson.Location = New System.Drawing.Point(12, 77)
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(140, 21)
        Me.txtContactPerson.TabIndex = 6
        'txtContactNo
        Me.txtContactNo.Location = New System.Drawing.Point(158, 77)
        Me.txtContactNo.Name = "txtContactNo"
        Me.txtContactNo.Size = New System.Drawing.Size(110, 21)
        Me.txtContactNo.TabIndex = 7
        'txtboxdistance
        Me.txtboxdistance.Location = New System.Drawing.Point(274, 77)
        Me.txtboxdistance.Name = "txtboxdistance"
        Me.txtboxdistance.Size = New System.Drawing.Size(60, 21)
        Me.txtboxdistance.TabIndex = 8
        'txtAddress
        Me.txtAddress.Location = New System.Drawing.Point(340, 77)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(260, 21)
        Me.txtAddress.TabIndex = 9
        'TextBoxDeliveryToCode
        Me.TextBoxDeliveryToCode.Location = New System.Drawing.Point(606, 77)
        Me.TextBoxDeliveryToCode.Name = "TextBoxDeliveryToCode"
        Me.TextBoxDeliveryToCode.Size = New System.Drawing.Size(80, 21)
        Me.TextBoxDeliveryToCode.TabIndex = 10
        'TextBoxDeliveryToName
        Me.TextBoxDeliveryToName.Location = New System.Drawing.Point(692, 77)
        Me.TextBoxDeliveryToName.Name = "TextBoxDeliveryToName"
        Me.TextBoxDeliveryToName.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxDeliveryToName.TabIndex = 11
        'ComboBoxInvoice
        Me.ComboBoxInvoice.Location = New System.Drawing.Point(12, 104)
        Me.ComboBoxInvoice.Name = "ComboBoxInvoice"
        Me.ComboBoxInvoice.Size = New System.Drawing.Size(150, 21)
        Me.ComboBoxInvoice.TabIndex = 12
        Me.ComboBoxInvoice.Items.AddRange(New Object() {"General", "From Sales Order", "From Sales Invoice"})
        'lblOrderNo
        Me.lblOrderNo.Location = New System.Drawing.Point(168, 104)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(60, 21)
        Me.lblOrderNo.Text = "Order No"
        'txtOrderNo
        Me.txtOrderNo.Location = New System.Drawing.Point(234, 104)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(100, 21)
        Me.txtOrderNo.TabIndex = 13
        'LabelPODate
        Me.LabelPODate.Location = New System.Drawing.Point(340, 104)
        Me.LabelPODate.Name = "LabelPODate"
        Me.LabelPODate.Size = New System.Drawing.Size(65, 21)
        Me.LabelPODate.Text = "Order Date"
        'PoDateDatetimepicker
        Me.PoDateDatetimepicker.Location = New System.Drawing.Point(411, 104)
        Me.PoDateDatetimepicker.Name = "PoDateDatetimepicker"
        Me.PoDateDatetimepicker.Size = New System.Drawing.Size(100, 21)
        Me.PoDateDatetimepicker.TabIndex = 14
        Me.PoDateDatetimepicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'TextBoxDC_PO_No
        Me.TextBoxDC_PO_No.Location = New System.Drawing.Point(517, 104)
        Me.TextBoxDC_PO_No.Name = "TextBoxDC_PO_No"
        Me.TextBoxDC_PO_No.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxDC_PO_No.TabIndex = 15
        'DC_PO_Date
        Me.DC_PO_Date.Location = New System.Drawing.Point(623, 104)
        Me.DC_PO_Date.Name = "DC_PO_Date"
        Me.DC_PO_Date.Size = New System.Drawing.Size(100, 21)
        Me.DC_PO_Date.TabIndex = 16
        Me.DC_PO_Date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'txtCurrency
        Me.txtCurrency.Location = New System.Drawing.Point(729, 104)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(60, 21)
        Me.txtCurrency.TabIndex = 17
        'txtExRate
        Me.txtExRate.Location = New System.Drawing.Point(795, 104)
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(60, 21)
        Me.txtExRate.TabIndex = 18
        'GrpInvoiceType
        Me.GrpInvoiceType.Controls.Add(Me.RbtLocal)
        Me.GrpInvoiceType.Controls.Add(Me.RbtExport)
        Me.GrpInvoiceType.Location = New System.Drawing.Point(12, 128)
        Me.GrpInvoiceType.Name = "GrpInvoiceType"
        Me.GrpInvoiceType.Size = New System.Drawing.Size(170, 42)
        Me.GrpInvoiceType.TabIndex = 19
        Me.GrpInvoiceType.Text = "Invoice Type"
        'RbtLocal
        Me.RbtLocal.Location = New System.Drawing.Point(8, 16)
        Me.RbtLocal.Name = "RbtLocal"
        Me.RbtLocal.Size = New System.Drawing.Size(70, 21)
        Me.RbtLocal.TabIndex = 20
        Me.RbtLocal.Text = "Local"
        Me.RbtLocal.Checked = True
        'RbtExport
        Me.RbtExport.Location = New System.Drawing.Point(84, 16)
        Me.RbtExport.Name = "RbtExport"
        Me.RbtExport.Size = New System.Drawing.Size(70, 21)
        Me.RbtExport.TabIndex = 21
        Me.RbtExport.Text = "Export"
        'ChkItemFromQuotation
        Me.ChkItemFromQuotation.Location = New System.Drawing.Point(190, 140)
        Me.ChkItemFromQuotation.Name = "ChkItemFromQuotation"
        Me.ChkItemFromQuotation.Size = New System.Drawing.Size(150, 21)
        Me.ChkItemFromQuotation.TabIndex = 22
        Me.ChkItemFromQuotation.Text = "Item From Quotation"
        'ChkItemFromPI
        Me.ChkItemFromPI.Location = New System.Drawing.Point(346, 140)
        Me.ChkItemFromPI.Name = "ChkItemFromPI"
        Me.ChkItemFromPI.Size = New System.Drawing.Size(110, 21)
        Me.ChkItemFromPI.TabIndex = 23
        Me.ChkItemFromPI.Text = "Item From PI"
        'TextBoxRemarks
        Me.TextBoxRemarks.Location = New System.Drawing.Point(462, 140)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(400, 21)
        Me.TextBoxRemarks.TabIndex = 24
        'GridDetails
        Me.GridDetails.Location = New System.Drawing.Point(12, 178)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(976, 300)
        Me.GridDetails.TabIndex = 25
        Me.GridDetails.MaxCols = 29
        Me.GridDetails.MaxRows = 10
        'txtOrderedBy
        Me.txtOrderedBy.Location = New System.Drawing.Point(12, 486)
        Me.txtOrderedBy.Name = "txtOrderedBy"
        Me.txtOrderedBy.Size = New System.Drawing.Size(150, 21)
        Me.txtOrderedBy.TabIndex = 26
        'txtDispatchedBy
        Me.txtDispatchedBy.Location = New System.Drawing.Point(168, 486)
        Me.txtDispatchedBy.Name = "txtDispatchedBy"
        Me.txtDispatchedBy.Size = New System.Drawing.Size(150, 21)
        Me.txtDispatchedBy.TabIndex = 27
        'CheckBoxRoundoff
        Me.CheckBoxRoundoff.Location = New System.Drawing.Point(324, 486)
        Me.CheckBoxRoundoff.Name = "CheckBoxRoundoff"
        Me.CheckBoxRoundoff.Size = New System.Drawing.Size(85, 21)
        Me.CheckBoxRoundoff.TabIndex = 28
        Me.CheckBoxRoundoff.Text = "Round Off"
        'cmbRoundOff
        Me.cmbRoundOff.Location = New System.Drawing.Point(415, 486)
        Me.cmbRoundOff.Name = "cmbRoundOff"
        Me.cmbRoundOff.Size = New System.Drawing.Size(45, 21)
        Me.cmbRoundOff.TabIndex = 29
        Me.cmbRoundOff.Items.AddRange(New Object() {"+", "-"})
        'txtRoundOff
        Me.txtRoundOff.Location = New System.Drawing.Point(466, 486)
        Me.txtRoundOff.Name = "txtRoundOff"
        Me.txtRoundOff.Size = New System.Drawing.Size(70, 21)
        Me.txtRoundOff.TabIndex = 30
        'txtTotalQty
        Me.txtTotalQty.Location = New System.Drawing.Point(542, 486)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(90, 21)
        Me.txtTotalQty.TabIndex = 31
        Me.txtTotalQty.ReadOnly = True
        'TextBoxTotalAmount
        Me.TextBoxTotalAmount.Location = New System.Drawing.Point(638, 486)
        Me.TextBoxTotalAmount.Name = "TextBoxTotalAmount"
        Me.TextBoxTotalAmount.Size = New System.Drawing.Size(120, 21)
        Me.TextBoxTotalAmount.TabIndex = 32
        Me.TextBoxTotalAmount.ReadOnly = True
        'FormDeliveryChellan
        Me.ClientSize = New System.Drawing.Size(1000, 520)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.TextboxDCNo)
        Me.Controls.Add(Me.DateTimePickerDCDate)
        Me.Controls.Add(Me.TextBoxCustomerCode)
        Me.Controls.Add(Me.TextBoxName)
        Me.Controls.Add(Me.TextBoxBranch)
        Me.Controls.Add(Me.TextBoxCBranchName)
        Me.Controls.Add(Me.txtdepartment)
        Me.Controls.Add(Me.TxtWarehouse)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.txtContactNo)
        Me.Controls.Add(Me.txtboxdistance)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.TextBoxDeliveryToCode)
        Me.Controls.Add(Me.TextBoxDeliveryToName)
        Me.Controls.Add(Me.ComboBoxInvoice)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.LabelPODate)
        Me.Controls.Add(Me.PoDateDatetimepicker)
        Me.Controls.Add(Me.TextBoxDC_PO_No)
        Me.Controls.Add(Me.DC_PO_Date)
        Me.Controls.Add(Me.txtCurrency)
        Me.Controls.Add(Me.txtExRate)
        Me.Controls.Add(Me.GrpInvoiceType)
        Me.Controls.Add(Me.ChkItemFromQuotation)
        Me.Controls.Add(Me.ChkItemFromPI)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.txtOrderedBy)
        Me.Controls.Add(Me.txtDispatchedBy)
        Me.Controls.Add(Me.CheckBoxRoundoff)
        Me.Controls.Add(Me.cmbRoundOff)
        Me.Controls.Add(Me.txtRoundOff)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.TextBoxTotalAmount)
        Me.KeyPreview = True
        Me.Name = "FormDeliveryChellan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delivery Note"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpInvoiceType.ResumeLayout(False)
        Me.GrpInvoiceType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
