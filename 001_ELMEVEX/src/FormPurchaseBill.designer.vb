Namespace ELMEVEX
Partial Class FormPurchaseBill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPurchaseBill))
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.PnlGeneral = New System.Windows.Forms.Panel
        Me.TabGeneral = New System.Windows.Forms.TabControl
        Me.tbGenBill = New System.Windows.Forms.TabPage
        Me.GrdGeneral = New AxFPSpreadADO.AxfpSpread
        Me.tbRegBill = New System.Windows.Forms.TabPage
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread
        Me.tbOtherCharges = New System.Windows.Forms.TabPage
        Me.GrdOtherCharges = New AxFPSpreadADO.AxfpSpread
        Me.GroupBoxAddDeleteRow = New System.Windows.Forms.GroupBox
        Me.ButtonAddRow = New System.Windows.Forms.Button
        Me.ButtonDeleteRow = New System.Windows.Forms.Button
        Me.GroupBoxTotal = New System.Windows.Forms.GroupBox
        Me.txtTotalQty = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtBillDisc = New System.Windows.Forms.TextBox
        Me.txtGrossAmt = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtOtherChargeAct = New System.Windows.Forms.TextBox
        Me.lblCST2 = New System.Windows.Forms.Label
        Me.lblVat14 = New System.Windows.Forms.Label
        Me.lblVat5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblBillDisc = New System.Windows.Forms.Label
        Me.txtVatAct = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDiscAct = New System.Windows.Forms.TextBox
        Me.LabelReceiptAmount = New System.Windows.Forms.Label
        Me.txtNetAct = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCST = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelPayMode = New System.Windows.Forms.Label
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox
        Me.ChkGeneral = New System.Windows.Forms.CheckBox
        Me.lblDefalutCur = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtExRate = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPurNo = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTPPurNo = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextboxVoucherNo = New System.Windows.Forms.TextBox
        Me.LabelVoucherNo = New System.Windows.Forms.Label
        Me.DateTimePickerVoucherDate = New System.Windows.Forms.DateTimePicker
        Me.TextBoxBranch = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCurrency = New System.Windows.Forms.TextBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelNameError = New System.Windows.Forms.Label
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.TextBoxSupplierName = New System.Windows.Forms.TextBox
        Me.LabelSupplierCode = New System.Windows.Forms.Label
        Me.TextBoxSupplierCode = New System.Windows.Forms.TextBox
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.txtNetAmt = New System.Windows.Forms.TextBox
        Me.TxtOtherCharge = New System.Windows.Forms.TextBox
        Me.txtVAT = New System.Windows.Forms.TextBox
        Me.txtDisc = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.PnlGeneral.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        Me.tbGenBill.SuspendLayout()
        CType(Me.GrdGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbRegBill.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbOtherCharges.SuspendLayout()
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAddDeleteRow.SuspendLayout()
        Me.GroupBoxTotal.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(899, 45)
        Me.PanelHeader.TabIndex = 12
        Me.PanelHeader.TabStop = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(633, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(155, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Purchase Invoice"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton11})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.ImageList = Me.imgIcon
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(897, 46)
        Me.tbrGeneral.TabIndex = COLDisc
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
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
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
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
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.ImageIndex = 9
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Tag = "Print"
        Me.ToolBarButton11.Text = "Print"
        Me.ToolBarButton11.ToolTipText = "Print Preview"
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
        Me.imgIcon.Images.SetKeyName(COLDisc, "")
        Me.imgIcon.Images.SetKeyName(COLVATAct, "")
        Me.imgIcon.Images.SetKeyName(COLCSTAct, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.PnlGeneral)
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDeleteRow)
        Me.PanelBody.Controls.Add(Me.GroupBoxTotal)
        Me.PanelBody.Controls.Add(Me.GroupBox1)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(900, 387)
        Me.PanelBody.TabIndex = 0
        '
        'PnlGeneral
        '
        Me.PnlGeneral.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlGeneral.Controls.Add(Me.TabGeneral)
        Me.PnlGeneral.Location = New System.Drawing.Point(6, 105)
        Me.PnlGeneral.Name = "PnlGeneral"
        Me.PnlGeneral.Size = New System.Drawing.Size(890, 200)
        Me.PnlGeneral.TabIndex = 12
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.tbGenBill)
        Me.TabGeneral.Controls.Add(Me.tbRegBill)
        Me.TabGeneral.Controls.Add(Me.tbOtherCharges)
        Me.TabGeneral.Location = New System.Drawing.Point(2, -1)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.SelectedIndex = 0
        Me.TabGeneral.Size = New System.Drawing.Size(887, 192)
        Me.TabGeneral.TabIndex = 1
        '
        'tbGenBill
        '
        Me.tbGenBill.Controls.Add(Me.GrdGeneral)
        Me.tbGenBill.Location = New System.Drawing.Point(4, 22)
        Me.tbGenBill.Name = "tbGenBill"
        Me.tbGenBill.Padding = New System.Windows.Forms.Padding(3)
        Me.tbGenBill.Size = New System.Drawing.Size(879, 166)
        Me.tbGenBill.TabIndex = 0
        Me.tbGenBill.Text = "General Bill"
        Me.tbGenBill.UseVisualStyleBackColor = True
        '
        'GrdGeneral
        '
        Me.GrdGeneral.DataSource = Nothing
        Me.GrdGeneral.Location = New System.Drawing.Point(4, 3)
        Me.GrdGeneral.Name = "GrdGeneral"
        Me.GrdGeneral.OcxState = CType(resources.GetObject("GrdGeneral.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdGeneral.Size = New System.Drawing.Size(872, 162)
        Me.GrdGeneral.TabIndex = 0
        '
        'tbRegBill
        '
        Me.tbRegBill.Controls.Add(Me.GridDetails)
        Me.tbRegBill.Location = New System.Drawing.Point(4, 22)
        Me.tbRegBill.Name = "tbRegBill"
        Me.tbRegBill.Padding = New System.Windows.Forms.Padding(3)
        Me.tbRegBill.Size = New System.Drawing.Size(879, 166)
        Me.tbRegBill.TabIndex = 1
        Me.tbRegBill.Text = "Regular Bill"
        Me.tbRegBill.UseVisualStyleBackColor = True
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(3, 0)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(872, 165)
        Me.GridDetails.TabIndex = 7
        '
        'tbOtherCharges
        '
        Me.tbOtherCharges.Controls.Add(Me.GrdOtherCharges)
        Me.tbOtherCharges.Location = New System.Drawing.Point(4, 22)
        Me.tbOtherCharges.Name = "tbOtherCharges"
        Me.tbOtherCharges.Size = New System.Drawing.Size(879, 166)
        Me.tbOtherCharges.TabIndex = 2
        Me.tbOtherCharges.Text = "Other Charges"
        Me.tbOtherCharges.UseVisualStyleBackColor = True
        '
        'GrdOtherCharges
        '
        Me.GrdOtherCharges.DataSource = Nothing
        Me.GrdOtherCharges.Location = New System.Drawing.Point(4, 16)
        Me.GrdOtherCharges.Name = "GrdOtherCharges"
        Me.GrdOtherCharges.OcxState = CType(resources.GetObject("GrdOtherCharges.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdOtherCharges.Size = New System.Drawing.Size(383, 132)
        Me.GrdOtherCharges.TabIndex = 0
        '
        'GroupBoxAddDeleteRow
        '
        Me.GroupBoxAddDeleteRow.Controls.Add(Me.ButtonAddRow)
        Me.GroupBoxAddDeleteRow.Controls.Add(Me.ButtonDeleteRow)
        Me.GroupBoxAddDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDeleteRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDeleteRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDeleteRow.Location = New System.Drawing.Point(4, 302)
        Me.GroupBoxAddDeleteRow.Name = "GroupBoxAddDeleteRow"
        Me.GroupBoxAddDeleteRow.Size = New System.Drawing.Size(57, 43)
        Me.GroupBoxAddDeleteRow.TabIndex = 0
        Me.GroupBoxAddDeleteRow.TabStop = False
        Me.GroupBoxAddDeleteRow.Visible = False
        '
        'ButtonAddRow
        '
        Me.ButtonAddRow.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonAddRow.ImageIndex = 7
        Me.ButtonAddRow.ImageList = Me.imgIcon
        Me.ButtonAddRow.Location = New System.Drawing.Point(2, 11)
        Me.ButtonAddRow.Name = "ButtonAddRow"
        Me.ButtonAddRow.Size = New System.Drawing.Size(24, 27)
        Me.ButtonAddRow.TabIndex = 0
        Me.ButtonAddRow.TabStop = False
        Me.ButtonAddRow.UseVisualStyleBackColor = False
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDeleteRow.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDeleteRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonDeleteRow.ImageIndex = 8
        Me.ButtonDeleteRow.ImageList = Me.imgIcon
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(30, 11)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(24, 27)
        Me.ButtonDeleteRow.TabIndex = 0
        Me.ButtonDeleteRow.TabStop = False
        '
        'GroupBoxTotal
        '
        Me.GroupBoxTotal.Controls.Add(Me.txtTotalQty)
        Me.GroupBoxTotal.Controls.Add(Me.Label17)
        Me.GroupBoxTotal.Controls.Add(Me.Label19)
        Me.GroupBoxTotal.Controls.Add(Me.Label16)
        Me.GroupBoxTotal.Controls.Add(Me.Label12)
        Me.GroupBoxTotal.Controls.Add(Me.Label18)
        Me.GroupBoxTotal.Controls.Add(Me.Label11)
        Me.GroupBoxTotal.Controls.Add(Me.txtBillDisc)
        Me.GroupBoxTotal.Controls.Add(Me.txtGrossAmt)
        Me.GroupBoxTotal.Controls.Add(Me.Label13)
        Me.GroupBoxTotal.Controls.Add(Me.TxtOtherChargeAct)
        Me.GroupBoxTotal.Controls.Add(Me.lblCST2)
        Me.GroupBoxTotal.Controls.Add(Me.lblVat14)
        Me.GroupBoxTotal.Controls.Add(Me.lblVat5)
        Me.GroupBoxTotal.Controls.Add(Me.Label6)
        Me.GroupBoxTotal.Controls.Add(Me.lblBillDisc)
        Me.GroupBoxTotal.Controls.Add(Me.txtVatAct)
        Me.GroupBoxTotal.Controls.Add(Me.Label3)
        Me.GroupBoxTotal.Controls.Add(Me.Label4)
        Me.GroupBoxTotal.Controls.Add(Me.txtDiscAct)
        Me.GroupBoxTotal.Controls.Add(Me.LabelReceiptAmount)
        Me.GroupBoxTotal.Controls.Add(Me.txtNetAct)
        Me.GroupBoxTotal.Controls.Add(Me.Label5)
        Me.GroupBoxTotal.Controls.Add(Me.txtCST)
        Me.GroupBoxTotal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTotal.Location = New System.Drawing.Point(69, 304)
        Me.GroupBoxTotal.Name = "GroupBoxTotal"
        Me.GroupBoxTotal.Size = New System.Drawing.Size(825, 73)
        Me.GroupBoxTotal.TabIndex = 0
        Me.GroupBoxTotal.TabStop = False
        Me.GroupBoxTotal.Text = "Total"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalQty.Enabled = False
        Me.txtTotalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalQty.Location = New System.Drawing.Point(5, 37)
        Me.txtTotalQty.MaxLength = 50
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(103, 21)
        Me.txtTotalQty.TabIndex = 34
        Me.txtTotalQty.TabStop = False
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(COLNetAmount, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, COLCSTAct)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Total Quantity"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(226, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(12, COLDisc)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "-"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(688, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, COLDisc)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(565, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, COLDisc)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "+"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(352, 43)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(12, COLDisc)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(457, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, COLDisc)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "+"
        '
        'txtBillDisc
        '
        Me.txtBillDisc.BackColor = System.Drawing.Color.White
        Me.txtBillDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBillDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtBillDisc.Location = New System.Drawing.Point(241, 38)
        Me.txtBillDisc.MaxLength = 50
        Me.txtBillDisc.Name = "txtBillDisc"
        Me.txtBillDisc.Size = New System.Drawing.Size(109, 21)
        Me.txtBillDisc.TabIndex = 0
        Me.txtBillDisc.TabStop = False
        Me.txtBillDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGrossAmt
        '
        Me.txtGrossAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtGrossAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGrossAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtGrossAmt.Location = New System.Drawing.Point(114, 38)
        Me.txtGrossAmt.MaxLength = 50
        Me.txtGrossAmt.Name = "txtGrossAmt"
        Me.txtGrossAmt.ReadOnly = True
        Me.txtGrossAmt.Size = New System.Drawing.Size(109, 21)
        Me.txtGrossAmt.TabIndex = 1
        Me.txtGrossAmt.TabStop = False
        Me.txtGrossAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(584, COLNetAmountinAED)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, COLCSTAct)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Other Charges"
        '
        'TxtOtherChargeAct
        '
        Me.TxtOtherChargeAct.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOtherChargeAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherChargeAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOtherChargeAct.Location = New System.Drawing.Point(584, 39)
        Me.TxtOtherChargeAct.MaxLength = 50
        Me.TxtOtherChargeAct.Name = "TxtOtherChargeAct"
        Me.TxtOtherChargeAct.ReadOnly = True
        Me.TxtOtherChargeAct.Size = New System.Drawing.Size(98, 20)
        Me.TxtOtherChargeAct.TabIndex = 3
        Me.TxtOtherChargeAct.TabStop = False
        Me.TxtOtherChargeAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCST2
        '
        Me.lblCST2.AutoSize = True
        Me.lblCST2.BackColor = System.Drawing.Color.Transparent
        Me.lblCST2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCST2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCST2.Location = New System.Drawing.Point(6, 48)
        Me.lblCST2.Name = "lblCST2"
        Me.lblCST2.Size = New System.Drawing.Size(0, COLDisc)
        Me.lblCST2.TabIndex = 0
        Me.lblCST2.Visible = False
        '
        'lblVat14
        '
        Me.lblVat14.AutoSize = True
        Me.lblVat14.BackColor = System.Drawing.Color.Transparent
        Me.lblVat14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVat14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVat14.Location = New System.Drawing.Point(6, 31)
        Me.lblVat14.Name = "lblVat14"
        Me.lblVat14.Size = New System.Drawing.Size(0, COLDisc)
        Me.lblVat14.TabIndex = 0
        Me.lblVat14.Visible = False
        '
        'lblVat5
        '
        Me.lblVat5.AutoSize = True
        Me.lblVat5.BackColor = System.Drawing.Color.Transparent
        Me.lblVat5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVat5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblVat5.Location = New System.Drawing.Point(6, COLCSTAct)
        Me.lblVat5.Name = "lblVat5"
        Me.lblVat5.Size = New System.Drawing.Size(0, COLDisc)
        Me.lblVat5.TabIndex = 0
        Me.lblVat5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(477, COLNetAmount)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, COLCSTAct)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "VAT Amount"
        '
        'lblBillDisc
        '
        Me.lblBillDisc.BackColor = System.Drawing.Color.Transparent
        Me.lblBillDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBillDisc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBillDisc.Location = New System.Drawing.Point(241, COLNetAmount)
        Me.lblBillDisc.Name = "lblBillDisc"
        Me.lblBillDisc.Size = New System.Drawing.Size(109, 19)
        Me.lblBillDisc.TabIndex = 0
        Me.lblBillDisc.Text = "Bill Discount"
        Me.lblBillDisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtVatAct
        '
        Me.txtVatAct.BackColor = System.Drawing.SystemColors.Info
        Me.txtVatAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVatAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVatAct.Location = New System.Drawing.Point(475, 38)
        Me.txtVatAct.MaxLength = 50
        Me.txtVatAct.Name = "txtVatAct"
        Me.txtVatAct.ReadOnly = True
        Me.txtVatAct.Size = New System.Drawing.Size(87, 20)
        Me.txtVatAct.TabIndex = 0
        Me.txtVatAct.TabStop = False
        Me.txtVatAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(126, COLNetAmount)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, COLCSTAct)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Gross  Amount"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(370, COLNetAmountinAED)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, COLCSTAct)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Disc Amount"
        '
        'txtDiscAct
        '
        Me.txtDiscAct.BackColor = System.Drawing.SystemColors.Info
        Me.txtDiscAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDiscAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscAct.Location = New System.Drawing.Point(367, 39)
        Me.txtDiscAct.MaxLength = 50
        Me.txtDiscAct.Name = "txtDiscAct"
        Me.txtDiscAct.ReadOnly = True
        Me.txtDiscAct.Size = New System.Drawing.Size(88, 20)
        Me.txtDiscAct.TabIndex = 0
        Me.txtDiscAct.TabStop = False
        Me.txtDiscAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelReceiptAmount
        '
        Me.LabelReceiptAmount.AutoSize = True
        Me.LabelReceiptAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReceiptAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptAmount.Location = New System.Drawing.Point(718, 16)
        Me.LabelReceiptAmount.Name = "LabelReceiptAmount"
        Me.LabelReceiptAmount.Size = New System.Drawing.Size(71, COLCSTAct)
        Me.LabelReceiptAmount.TabIndex = 0
        Me.LabelReceiptAmount.Text = "Net Amount"
        '
        'txtNetAct
        '
        Me.txtNetAct.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetAct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAct.Location = New System.Drawing.Point(710, 37)
        Me.txtNetAct.MaxLength = 50
        Me.txtNetAct.Name = "txtNetAct"
        Me.txtNetAct.ReadOnly = True
        Me.txtNetAct.Size = New System.Drawing.Size(109, 20)
        Me.txtNetAct.TabIndex = 0
        Me.txtNetAct.TabStop = False
        Me.txtNetAct.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(-3, COLCSTAct)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, COLCSTAct)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "CST Amount"
        Me.Label5.Visible = False
        '
        'txtCST
        '
        Me.txtCST.BackColor = System.Drawing.SystemColors.Info
        Me.txtCST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCST.Location = New System.Drawing.Point(COLDisc, 36)
        Me.txtCST.MaxLength = 50
        Me.txtCST.Name = "txtCST"
        Me.txtCST.ReadOnly = True
        Me.txtCST.Size = New System.Drawing.Size(10, 20)
        Me.txtCST.TabIndex = 0
        Me.txtCST.TabStop = False
        Me.txtCST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCST.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.LabelPayMode)
        Me.GroupBox1.Controls.Add(Me.ComboBoxPayMode)
        Me.GroupBox1.Controls.Add(Me.ChkGeneral)
        Me.GroupBox1.Controls.Add(Me.lblDefalutCur)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtExRate)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtPurNo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DTPPurNo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextboxVoucherNo)
        Me.GroupBox1.Controls.Add(Me.LabelVoucherNo)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVoucherDate)
        Me.GroupBox1.Controls.Add(Me.TextBoxBranch)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtCurrency)
        Me.GroupBox1.Controls.Add(Me.lblCurrency)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.LabelNameError)
        Me.GroupBox1.Controls.Add(Me.TextBoxRemarks)
        Me.GroupBox1.Controls.Add(Me.TextBoxSupplierName)
        Me.GroupBox1.Controls.Add(Me.LabelSupplierCode)
        Me.GroupBox1.Controls.Add(Me.TextBoxSupplierCode)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(751, 103)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'LabelPayMode
        '
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(601, 75)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(62, COLCSTAct)
        Me.LabelPayMode.TabIndex = 0
        Me.LabelPayMode.Text = "Pay Mode"
        '
        'ComboBoxPayMode
        '
        Me.ComboBoxPayMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Credit", "Cash", "Card"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(665, 74)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(64, 21)
        Me.ComboBoxPayMode.TabIndex = 6
        '
        'ChkGeneral
        '
        Me.ChkGeneral.AutoSize = True
        Me.ChkGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkGeneral.Location = New System.Drawing.Point(669, 77)
        Me.ChkGeneral.Name = "ChkGeneral"
        Me.ChkGeneral.Size = New System.Drawing.Size(70, 19)
        Me.ChkGeneral.TabIndex = 6
        Me.ChkGeneral.Text = "General"
        Me.ChkGeneral.UseVisualStyleBackColor = True
        Me.ChkGeneral.Visible = False
        '
        'lblDefalutCur
        '
        Me.lblDefalutCur.AutoSize = True
        Me.lblDefalutCur.Location = New System.Drawing.Point(425, 73)
        Me.lblDefalutCur.Name = "lblDefalutCur"
        Me.lblDefalutCur.Size = New System.Drawing.Size(0, COLDisc)
        Me.lblDefalutCur.TabIndex = 37
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(662, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(COLDisc, 8)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "*"
        '
        'txtExRate
        '
        Me.txtExRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtExRate.Location = New System.Drawing.Point(681, 44)
        Me.txtExRate.MaxLength = 50
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.Size = New System.Drawing.Size(49, 21)
        Me.txtExRate.TabIndex = 35
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(601, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, COLCSTAct)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Ex. Rate"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(416, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(COLDisc, 8)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "*"
        '
        'txtPurNo
        '
        Me.txtPurNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPurNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurNo.Location = New System.Drawing.Point(433, 76)
        Me.txtPurNo.MaxLength = 20
        Me.txtPurNo.Name = "txtPurNo"
        Me.txtPurNo.Size = New System.Drawing.Size(69, 20)
        Me.txtPurNo.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(349, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, COLCSTAct)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PI No/Date"
        '
        'DTPPurNo
        '
        Me.DTPPurNo.CustomFormat = "dd/MM/yyyy"
        Me.DTPPurNo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPPurNo.Location = New System.Drawing.Point(512, 75)
        Me.DTPPurNo.Name = "DTPPurNo"
        Me.DTPPurNo.Size = New System.Drawing.Size(83, 20)
        Me.DTPPurNo.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(601, COLCSTAct)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, COLCSTAct)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Date"
        '
        'TextboxVoucherNo
        '
        Me.TextboxVoucherNo.BackColor = System.Drawing.SystemColors.Info
        Me.TextboxVoucherNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxVoucherNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxVoucherNo.Location = New System.Drawing.Point(433, 12)
        Me.TextboxVoucherNo.MaxLength = 50
        Me.TextboxVoucherNo.Name = "TextboxVoucherNo"
        Me.TextboxVoucherNo.Size = New System.Drawing.Size(162, 20)
        Me.TextboxVoucherNo.TabIndex = 24
        '
        'LabelVoucherNo
        '
        Me.LabelVoucherNo.AutoSize = True
        Me.LabelVoucherNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelVoucherNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVoucherNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelVoucherNo.Location = New System.Drawing.Point(349, 16)
        Me.LabelVoucherNo.Name = "LabelVoucherNo"
        Me.LabelVoucherNo.Size = New System.Drawing.Size(71, COLCSTAct)
        Me.LabelVoucherNo.TabIndex = 0
        Me.LabelVoucherNo.Text = "Voucher No"
        '
        'DateTimePickerVoucherDate
        '
        Me.DateTimePickerVoucherDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVoucherDate.Location = New System.Drawing.Point(648, 11)
        Me.DateTimePickerVoucherDate.Name = "DateTimePickerVoucherDate"
        Me.DateTimePickerVoucherDate.Size = New System.Drawing.Size(84, 20)
        Me.DateTimePickerVoucherDate.TabIndex = 22
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranch.Location = New System.Drawing.Point(80, 12)
        Me.TextBoxBranch.MaxLength = 50
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.ReadOnly = True
        Me.TextBoxBranch.Size = New System.Drawing.Size(261, 20)
        Me.TextBoxBranch.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, COLCSTAct)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Branch"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(416, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(COLDisc, 8)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "*"
        '
        'txtCurrency
        '
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrency.Location = New System.Drawing.Point(433, 45)
        Me.txtCurrency.MaxLength = 50
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(162, 20)
        Me.txtCurrency.TabIndex = 2
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrency.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrency.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCurrency.Location = New System.Drawing.Point(349, 49)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(55, COLCSTAct)
        Me.lblCurrency.TabIndex = 0
        Me.lblCurrency.Text = "Currency"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(6, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, COLCSTAct)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Remarks"
        '
        'LabelNameError
        '
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(61, 44)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(COLDisc, 8)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRemarks.Location = New System.Drawing.Point(80, 76)
        Me.TextBoxRemarks.MaxLength = 50
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(261, 20)
        Me.TextBoxRemarks.TabIndex = 3
        '
        'TextBoxSupplierName
        '
        Me.TextBoxSupplierName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSupplierName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSupplierName.Location = New System.Drawing.Point(80, 45)
        Me.TextBoxSupplierName.MaxLength = 50
        Me.TextBoxSupplierName.Name = "TextBoxSupplierName"
        Me.TextBoxSupplierName.Size = New System.Drawing.Size(261, 20)
        Me.TextBoxSupplierName.TabIndex = 1
        '
        'LabelSupplierCode
        '
        Me.LabelSupplierCode.AutoSize = True
        Me.LabelSupplierCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelSupplierCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSupplierCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelSupplierCode.Location = New System.Drawing.Point(6, 49)
        Me.LabelSupplierCode.Name = "LabelSupplierCode"
        Me.LabelSupplierCode.Size = New System.Drawing.Size(46, COLCSTAct)
        Me.LabelSupplierCode.TabIndex = 0
        Me.LabelSupplierCode.Text = "Ledger"
        '
        'TextBoxSupplierCode
        '
        Me.TextBoxSupplierCode.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxSupplierCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSupplierCode.Enabled = False
        Me.TextBoxSupplierCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSupplierCode.Location = New System.Drawing.Point(126, 45)
        Me.TextBoxSupplierCode.MaxLength = 50
        Me.TextBoxSupplierCode.Name = "TextBoxSupplierCode"
        Me.TextBoxSupplierCode.ReadOnly = True
        Me.TextBoxSupplierCode.Size = New System.Drawing.Size(91, 20)
        Me.TextBoxSupplierCode.TabIndex = 0
        Me.TextBoxSupplierCode.TabStop = False
        Me.TextBoxSupplierCode.Visible = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.txtNetAmt)
        Me.panelFooter.Controls.Add(Me.TxtOtherCharge)
        Me.panelFooter.Controls.Add(Me.txtVAT)
        Me.panelFooter.Controls.Add(Me.txtDisc)
        Me.panelFooter.Controls.Add(Me.TextBox1)
        Me.panelFooter.Location = New System.Drawing.Point(0, 430)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(901, 33)
        Me.panelFooter.TabIndex = 0
        '
        'txtNetAmt
        '
        Me.txtNetAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmt.Location = New System.Drawing.Point(614, 6)
        Me.txtNetAmt.MaxLength = 50
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.ReadOnly = True
        Me.txtNetAmt.Size = New System.Drawing.Size(98, 20)
        Me.txtNetAmt.TabIndex = 7
        Me.txtNetAmt.TabStop = False
        Me.txtNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNetAmt.Visible = False
        '
        'TxtOtherCharge
        '
        Me.TxtOtherCharge.BackColor = System.Drawing.SystemColors.Info
        Me.TxtOtherCharge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOtherCharge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOtherCharge.Location = New System.Drawing.Point(495, 5)
        Me.TxtOtherCharge.MaxLength = 50
        Me.TxtOtherCharge.Name = "TxtOtherCharge"
        Me.TxtOtherCharge.ReadOnly = True
        Me.TxtOtherCharge.Size = New System.Drawing.Size(98, 20)
        Me.TxtOtherCharge.TabIndex = 7
        Me.TxtOtherCharge.TabStop = False
        Me.TxtOtherCharge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtOtherCharge.Visible = False
        '
        'txtVAT
        '
        Me.txtVAT.BackColor = System.Drawing.SystemColors.Info
        Me.txtVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtVAT.Location = New System.Drawing.Point(362, 5)
        Me.txtVAT.MaxLength = 50
        Me.txtVAT.Name = "txtVAT"
        Me.txtVAT.ReadOnly = True
        Me.txtVAT.Size = New System.Drawing.Size(110, 21)
        Me.txtVAT.TabIndex = 3
        Me.txtVAT.TabStop = False
        Me.txtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVAT.Visible = False
        '
        'txtDisc
        '
        Me.txtDisc.BackColor = System.Drawing.SystemColors.Info
        Me.txtDisc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtDisc.Location = New System.Drawing.Point(247, 6)
        Me.txtDisc.MaxLength = 50
        Me.txtDisc.Name = "txtDisc"
        Me.txtDisc.ReadOnly = True
        Me.txtDisc.Size = New System.Drawing.Size(109, 21)
        Me.txtDisc.TabIndex = 2
        Me.txtDisc.TabStop = False
        Me.txtDisc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDisc.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(609, -51)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(109, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FormPurchaseBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(900, 463)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormPurchaseBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Purchase Invoice"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PnlGeneral.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        Me.tbGenBill.ResumeLayout(False)
        CType(Me.GrdGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbRegBill.ResumeLayout(False)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbOtherCharges.ResumeLayout(False)
        CType(Me.GrdOtherCharges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAddDeleteRow.ResumeLayout(False)
        Me.GroupBoxTotal.ResumeLayout(False)
        Me.GroupBoxTotal.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
