Namespace ELMEVEX
Partial Class FormDCReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDCReport))
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox
        Me.TextBoxTaxAmount = New System.Windows.Forms.TextBox
        Me.TextBoxGrossAmount = New System.Windows.Forms.TextBox
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox
        Me.PnlSD = New System.Windows.Forms.Panel
        Me.RbtDetail = New System.Windows.Forms.RadioButton
        Me.RbtSummary = New System.Windows.Forms.RadioButton
        Me.ChkWithProfit = New System.Windows.Forms.CheckBox
        Me.TextBoxdelaydays = New System.Windows.Forms.TextBox
        Me.LabelPayMode = New System.Windows.Forms.Label
        Me.Labeldelaydays = New System.Windows.Forms.Label
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox
        Me.LabelDateType = New System.Windows.Forms.Label
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker
        Me.LabelDate = New System.Windows.Forms.Label
        Me.ChkPDC = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblBranchMandatory = New System.Windows.Forms.Label
        Me.lblcusbranch = New System.Windows.Forms.Label
        Me.Txtcustomerbranch = New System.Windows.Forms.TextBox
        Me.lblBranchName = New System.Windows.Forms.Label
        Me.txtBranchName = New System.Windows.Forms.TextBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabSalesRegister = New System.Windows.Forms.TabPage
        Me.PnlSalesRegister = New System.Windows.Forms.Panel
        Me.GridSalesRegister = New AxFPUSpreadADO.AxfpSpread
        Me.TabDN = New System.Windows.Forms.TabPage
        Me.PnlDeliveryNote = New System.Windows.Forms.Panel
        Me.GridDN = New AxFPSpreadADO.AxfpSpread
        Me.TabStamtAccntCus = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblGT = New System.Windows.Forms.Label
        Me.txtCB = New System.Windows.Forms.TextBox
        Me.txtDebitT = New System.Windows.Forms.TextBox
        Me.txtCreditT = New System.Windows.Forms.TextBox
        Me.PnlCusSOA = New System.Windows.Forms.Panel
        Me.GridCusSOA = New AxFPSpreadADO.AxfpSpread
        Me.TabOSRecievable = New System.Windows.Forms.TabPage
        Me.TextBoxOpenBal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtBAmt = New System.Windows.Forms.TextBox
        Me.txtPAmt = New System.Windows.Forms.TextBox
        Me.txtTAmt = New System.Windows.Forms.TextBox
        Me.PnlOsRecievable = New System.Windows.Forms.Panel
        Me.GridOSRecievable = New AxFPSpreadADO.AxfpSpread
        Me.TabCusItemD = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtCusTotal = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GridCusDtls = New AxFPSpreadADO.AxfpSpread
        Me.TabCuswisebilldtls = New System.Windows.Forms.TabPage
        Me.GrdCusWiseBilldtls = New AxFPSpreadADO.AxfpSpread
        Me.TabInvDetails = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtsalesman = New System.Windows.Forms.TextBox
        Me.lblSalesMan = New System.Windows.Forms.Label
        Me.LabelCustError = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelNameError = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelCustomerName = New System.Windows.Forms.Label
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.Buttonload = New System.Windows.Forms.Button
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabSalesRegister.SuspendLayout()
        Me.PnlSalesRegister.SuspendLayout()
        CType(Me.GridSalesRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDN.SuspendLayout()
        Me.PnlDeliveryNote.SuspendLayout()
        CType(Me.GridDN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStamtAccntCus.SuspendLayout()
        Me.PnlCusSOA.SuspendLayout()
        CType(Me.GridCusSOA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOSRecievable.SuspendLayout()
        Me.PnlOsRecievable.SuspendLayout()
        CType(Me.GridOSRecievable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCusItemD.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GridCusDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCuswisebilldtls.SuspendLayout()
        CType(Me.GrdCusWiseBilldtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInvDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 554)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1140, 36)
        Me.panelFooter.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(554, 370)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, COLPurAmt)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Total"
        '
        'TextBoxNetAmount
        '
        Me.TextBoxNetAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(822, 364)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(101, 21)
        Me.TextBoxNetAmount.TabIndex = 37
        Me.TextBoxNetAmount.Text = " "
        Me.TextBoxNetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxTaxAmount
        '
        Me.TextBoxTaxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxTaxAmount.Location = New System.Drawing.Point(714, 364)
        Me.TextBoxTaxAmount.Name = "TextBoxTaxAmount"
        Me.TextBoxTaxAmount.Size = New System.Drawing.Size(103, 21)
        Me.TextBoxTaxAmount.TabIndex = 36
        Me.TextBoxTaxAmount.Text = " "
        Me.TextBoxTaxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxGrossAmount
        '
        Me.TextBoxGrossAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxGrossAmount.Location = New System.Drawing.Point(611, 364)
        Me.TextBoxGrossAmount.Name = "TextBoxGrossAmount"
        Me.TextBoxGrossAmount.Size = New System.Drawing.Size(97, 21)
        Me.TextBoxGrossAmount.TabIndex = 35
        Me.TextBoxGrossAmount.Text = " "
        Me.TextBoxGrossAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1144, 35)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1045, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Delivery Challan Report"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.ChkPDC)
        Me.PanelBody.Controls.Add(Me.Label6)
        Me.PanelBody.Controls.Add(Me.lblBranchMandatory)
        Me.PanelBody.Controls.Add(Me.lblcusbranch)
        Me.PanelBody.Controls.Add(Me.Txtcustomerbranch)
        Me.PanelBody.Controls.Add(Me.lblBranchName)
        Me.PanelBody.Controls.Add(Me.txtBranchName)
        Me.PanelBody.Controls.Add(Me.TabControl)
        Me.PanelBody.Controls.Add(Me.txtsalesman)
        Me.PanelBody.Controls.Add(Me.lblSalesMan)
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.LabelNameError)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.Buttonload)
        Me.PanelBody.Location = New System.Drawing.Point(0, 35)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1144, 520)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxDateSelection
        '
        Me.GroupBoxDateSelection.Controls.Add(Me.PnlSD)
        Me.GroupBoxDateSelection.Controls.Add(Me.ChkWithProfit)
        Me.GroupBoxDateSelection.Controls.Add(Me.TextBoxdelaydays)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelPayMode)
        Me.GroupBoxDateSelection.Controls.Add(Me.Labeldelaydays)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxPayMode)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelTo)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerToDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerFromDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDate)
        Me.GroupBoxDateSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(7, 53)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(815, 44)
        Me.GroupBoxDateSelection.TabIndex = 3
        Me.GroupBoxDateSelection.TabStop = False
        Me.GroupBoxDateSelection.Text = "Date Selection"
        '
        'PnlSD
        '
        Me.PnlSD.Controls.Add(Me.RbtDetail)
        Me.PnlSD.Controls.Add(Me.RbtSummary)
        Me.PnlSD.Location = New System.Drawing.Point(166, 51)
        Me.PnlSD.Name = "PnlSD"
        Me.PnlSD.Size = New System.Drawing.Size(152, 21)
        Me.PnlSD.TabIndex = 21
        Me.PnlSD.Visible = False
        '
        'RbtDetail
        '
        Me.RbtDetail.AutoSize = True
        Me.RbtDetail.Location = New System.Drawing.Point(93, 1)
        Me.RbtDetail.Name = "RbtDetail"
        Me.RbtDetail.Size = New System.Drawing.Size(57, 19)
        Me.RbtDetail.TabIndex = COLTaxableAmt
        Me.RbtDetail.Text = "Detail"
        Me.RbtDetail.UseVisualStyleBackColor = True
        Me.RbtDetail.Visible = False
        '
        'RbtSummary
        '
        Me.RbtSummary.AutoSize = True
        Me.RbtSummary.Checked = True
        Me.RbtSummary.Location = New System.Drawing.Point(7, 1)
        Me.RbtSummary.Name = "RbtSummary"
        Me.RbtSummary.Size = New System.Drawing.Size(78, 19)
        Me.RbtSummary.TabIndex = 9
        Me.RbtSummary.TabStop = True
        Me.RbtSummary.Text = "Summary"
        Me.RbtSummary.UseVisualStyleBackColor = True
        Me.RbtSummary.Visible = False
        '
        'ChkWithProfit
        '
        Me.ChkWithProfit.AutoSize = True
        Me.ChkWithProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkWithProfit.Location = New System.Drawing.Point(730, 16)
        Me.ChkWithProfit.Name = "ChkWithProfit"
        Me.ChkWithProfit.Size = New System.Drawing.Size(81, 19)
        Me.ChkWithProfit.TabIndex = COLNonTaxableAmt
        Me.ChkWithProfit.Text = "With Profit"
        Me.ChkWithProfit.UseVisualStyleBackColor = True
        Me.ChkWithProfit.Visible = False
        '
        'TextBoxdelaydays
        '
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(82, 51)
        Me.TextBoxdelaydays.MaxLength = 4
        Me.TextBoxdelaydays.Name = "TextBoxdelaydays"
        Me.TextBoxdelaydays.Size = New System.Drawing.Size(78, 21)
        Me.TextBoxdelaydays.TabIndex = 8
        '
        'LabelPayMode
        '
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(575, COLPftPer)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(62, COLPurAmt)
        Me.LabelPayMode.TabIndex = 0
        Me.LabelPayMode.Text = "Pay Mode"
        Me.LabelPayMode.Visible = False
        '
        'Labeldelaydays
        '
        Me.Labeldelaydays.AutoSize = True
        Me.Labeldelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldelaydays.Location = New System.Drawing.Point(5, 52)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(68, COLPurAmt)
        Me.Labeldelaydays.TabIndex = 0
        Me.Labeldelaydays.Text = "Delay Days"
        '
        'ComboBoxPayMode
        '
        Me.ComboBoxPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Credit", "Cash", "Card", "All"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(643, COLPurAmt)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(79, 23)
        Me.ComboBoxPayMode.TabIndex = COLTaxAmt
        Me.ComboBoxPayMode.Visible = False
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(4, 20)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, COLPurAmt)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(82, 16)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(201, 23)
        Me.ComboBoxDateType.TabIndex = 4
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(455, 18)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(24, COLPurAmt)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To "
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(479, 16)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 6
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(358, 16)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerFromDate.TabIndex = 5
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(289, 18)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, COLPurAmt)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'ChkPDC
        '
        Me.ChkPDC.AutoSize = True
        Me.ChkPDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkPDC.Location = New System.Drawing.Point(754, 7)
        Me.ChkPDC.Name = "ChkPDC"
        Me.ChkPDC.Size = New System.Drawing.Size(94, 19)
        Me.ChkPDC.TabIndex = 34
        Me.ChkPDC.Text = "Include PDC"
        Me.ChkPDC.UseVisualStyleBackColor = True
        Me.ChkPDC.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(498, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(COLNonTaxableAmt, COLPurAmt)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "*"
        Me.Label6.Visible = False
        '
        'lblBranchMandatory
        '
        Me.lblBranchMandatory.AutoSize = True
        Me.lblBranchMandatory.BackColor = System.Drawing.Color.Transparent
        Me.lblBranchMandatory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchMandatory.ForeColor = System.Drawing.Color.Red
        Me.lblBranchMandatory.Location = New System.Drawing.Point(498, 4)
        Me.lblBranchMandatory.Name = "lblBranchMandatory"
        Me.lblBranchMandatory.Size = New System.Drawing.Size(COLNonTaxableAmt, COLPurAmt)
        Me.lblBranchMandatory.TabIndex = 0
        Me.lblBranchMandatory.Text = "*"
        Me.lblBranchMandatory.Visible = False
        '
        'lblcusbranch
        '
        Me.lblcusbranch.AutoSize = True
        Me.lblcusbranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblcusbranch.Location = New System.Drawing.Point(393, 33)
        Me.lblcusbranch.Name = "lblcusbranch"
        Me.lblcusbranch.Size = New System.Drawing.Size(102, COLPurAmt)
        Me.lblcusbranch.TabIndex = 0
        Me.lblcusbranch.Text = "Customer Branch"
        '
        'Txtcustomerbranch
        '
        Me.Txtcustomerbranch.BackColor = System.Drawing.Color.White
        Me.Txtcustomerbranch.Location = New System.Drawing.Point(513, 32)
        Me.Txtcustomerbranch.Name = "Txtcustomerbranch"
        Me.Txtcustomerbranch.Size = New System.Drawing.Size(226, 20)
        Me.Txtcustomerbranch.TabIndex = 7
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.lblBranchName.Location = New System.Drawing.Point(393, 8)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(101, COLPurAmt)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Company Branch"
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.Color.White
        Me.txtBranchName.Location = New System.Drawing.Point(513, 7)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(226, 20)
        Me.txtBranchName.TabIndex = 7
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabSalesRegister)
        Me.TabControl.Controls.Add(Me.TabDN)
        Me.TabControl.Controls.Add(Me.TabStamtAccntCus)
        Me.TabControl.Controls.Add(Me.TabOSRecievable)
        Me.TabControl.Controls.Add(Me.TabCusItemD)
        Me.TabControl.Controls.Add(Me.TabCuswisebilldtls)
        Me.TabControl.Controls.Add(Me.TabInvDetails)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(2, 99)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1137, 425)
        Me.TabControl.TabIndex = 33
        '
        'TabSalesRegister
        '
        Me.TabSalesRegister.BackColor = System.Drawing.Color.White
        Me.TabSalesRegister.Controls.Add(Me.PnlSalesRegister)
        Me.TabSalesRegister.Location = New System.Drawing.Point(4, 24)
        Me.TabSalesRegister.Name = "TabSalesRegister"
        Me.TabSalesRegister.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSalesRegister.Size = New System.Drawing.Size(1129, 397)
        Me.TabSalesRegister.TabIndex = 0
        Me.TabSalesRegister.Text = "Sales Register"
        '
        'PnlSalesRegister
        '
        Me.PnlSalesRegister.Controls.Add(Me.GridSalesRegister)
        Me.PnlSalesRegister.Location = New System.Drawing.Point(3, 5)
        Me.PnlSalesRegister.Name = "PnlSalesRegister"
        Me.PnlSalesRegister.Size = New System.Drawing.Size(1119, 389)
        Me.PnlSalesRegister.TabIndex = 32
        '
        'GridSalesRegister
        '
        Me.GridSalesRegister.DataSource = Nothing
        Me.GridSalesRegister.Location = New System.Drawing.Point(0, 0)
        Me.GridSalesRegister.Name = "GridSalesRegister"
        Me.GridSalesRegister.OcxState = CType(resources.GetObject("GridSalesRegister.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridSalesRegister.Size = New System.Drawing.Size(1116, 385)
        Me.GridSalesRegister.TabIndex = 0
        '
        'TabDN
        '
        Me.TabDN.BackColor = System.Drawing.Color.White
        Me.TabDN.Controls.Add(Me.PnlDeliveryNote)
        Me.TabDN.Location = New System.Drawing.Point(4, 24)
        Me.TabDN.Name = "TabDN"
        Me.TabDN.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDN.Size = New System.Drawing.Size(1129, 397)
        Me.TabDN.TabIndex = 1
        Me.TabDN.Text = "Delivery Challan"
        '
        'PnlDeliveryNote
        '
        Me.PnlDeliveryNote.Controls.Add(Me.GridDN)
        Me.PnlDeliveryNote.Location = New System.Drawing.Point(3, 4)
        Me.PnlDeliveryNote.Name = "PnlDeliveryNote"
        Me.PnlDeliveryNote.Size = New System.Drawing.Size(1119, 388)
        Me.PnlDeliveryNote.TabIndex = 0
        '
        'GridDN
        '
        Me.GridDN.DataSource = Nothing
        Me.GridDN.Location = New System.Drawing.Point(1, 0)
        Me.GridDN.Name = "GridDN"
        Me.GridDN.OcxState = CType(resources.GetObject("GridDN.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDN.Size = New System.Drawing.Size(1115, 378)
        Me.GridDN.TabIndex = 0
        '
        'TabStamtAccntCus
        '
        Me.TabStamtAccntCus.BackColor = System.Drawing.Color.White
        Me.TabStamtAccntCus.Controls.Add(Me.Label2)
        Me.TabStamtAccntCus.Controls.Add(Me.lblGT)
        Me.TabStamtAccntCus.Controls.Add(Me.txtCB)
        Me.TabStamtAccntCus.Controls.Add(Me.txtDebitT)
        Me.TabStamtAccntCus.Controls.Add(Me.txtCreditT)
        Me.TabStamtAccntCus.Controls.Add(Me.PnlCusSOA)
        Me.TabStamtAccntCus.Location = New System.Drawing.Point(4, 24)
        Me.TabStamtAccntCus.Name = "TabStamtAccntCus"
        Me.TabStamtAccntCus.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStamtAccntCus.Size = New System.Drawing.Size(1129, 397)
        Me.TabStamtAccntCus.TabIndex = 2
        Me.TabStamtAccntCus.Text = "Customer Statement Of Account"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(711, 376)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, COLSalesAmtW0T)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Closing Balance"
        '
        'lblGT
        '
        Me.lblGT.AutoSize = True
        Me.lblGT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGT.Location = New System.Drawing.Point(734, 352)
        Me.lblGT.Name = "lblGT"
        Me.lblGT.Size = New System.Drawing.Size(74, COLSalesAmtW0T)
        Me.lblGT.TabIndex = 0
        Me.lblGT.Text = "Grand Total"
        '
        'txtCB
        '
        Me.txtCB.BackColor = System.Drawing.SystemColors.Info
        Me.txtCB.Enabled = False
        Me.txtCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCB.Location = New System.Drawing.Point(818, 372)
        Me.txtCB.Name = "txtCB"
        Me.txtCB.Size = New System.Drawing.Size(280, 20)
        Me.txtCB.TabIndex = 0
        Me.txtCB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDebitT
        '
        Me.txtDebitT.BackColor = System.Drawing.SystemColors.Info
        Me.txtDebitT.Enabled = False
        Me.txtDebitT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitT.Location = New System.Drawing.Point(818, 349)
        Me.txtDebitT.Name = "txtDebitT"
        Me.txtDebitT.Size = New System.Drawing.Size(137, 20)
        Me.txtDebitT.TabIndex = 0
        Me.txtDebitT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCreditT
        '
        Me.txtCreditT.BackColor = System.Drawing.SystemColors.Info
        Me.txtCreditT.Enabled = False
        Me.txtCreditT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditT.Location = New System.Drawing.Point(961, 349)
        Me.txtCreditT.Name = "txtCreditT"
        Me.txtCreditT.Size = New System.Drawing.Size(137, 20)
        Me.txtCreditT.TabIndex = 0
        Me.txtCreditT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlCusSOA
        '
        Me.PnlCusSOA.Controls.Add(Me.GridCusSOA)
        Me.PnlCusSOA.Location = New System.Drawing.Point(3, 3)
        Me.PnlCusSOA.Name = "PnlCusSOA"
        Me.PnlCusSOA.Size = New System.Drawing.Size(1119, 342)
        Me.PnlCusSOA.TabIndex = 0
        '
        'GridCusSOA
        '
        Me.GridCusSOA.DataSource = Nothing
        Me.GridCusSOA.Location = New System.Drawing.Point(4, 3)
        Me.GridCusSOA.Name = "GridCusSOA"
        Me.GridCusSOA.OcxState = CType(resources.GetObject("GridCusSOA.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridCusSOA.Size = New System.Drawing.Size(1112, 335)
        Me.GridCusSOA.TabIndex = 0
        '
        'TabOSRecievable
        '
        Me.TabOSRecievable.BackColor = System.Drawing.Color.White
        Me.TabOSRecievable.Controls.Add(Me.TextBoxOpenBal)
        Me.TabOSRecievable.Controls.Add(Me.Label3)
        Me.TabOSRecievable.Controls.Add(Me.txtBAmt)
        Me.TabOSRecievable.Controls.Add(Me.txtPAmt)
        Me.TabOSRecievable.Controls.Add(Me.txtTAmt)
        Me.TabOSRecievable.Controls.Add(Me.PnlOsRecievable)
        Me.TabOSRecievable.Location = New System.Drawing.Point(4, 24)
        Me.TabOSRecievable.Name = "TabOSRecievable"
        Me.TabOSRecievable.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOSRecievable.Size = New System.Drawing.Size(1129, 397)
        Me.TabOSRecievable.TabIndex = 3
        Me.TabOSRecievable.Text = "Outstanding Receivable"
        '
        'TextBoxOpenBal
        '
        Me.TextBoxOpenBal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxOpenBal.Enabled = False
        Me.TextBoxOpenBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxOpenBal.Location = New System.Drawing.Point(614, 372)
        Me.TextBoxOpenBal.Name = "TextBoxOpenBal"
        Me.TextBoxOpenBal.Size = New System.Drawing.Size(111, 20)
        Me.TextBoxOpenBal.TabIndex = 1
        Me.TextBoxOpenBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(567, 376)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, COLSalesAmtW0T)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Total"
        '
        'txtBAmt
        '
        Me.txtBAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtBAmt.Enabled = False
        Me.txtBAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBAmt.Location = New System.Drawing.Point(969, 372)
        Me.txtBAmt.Name = "txtBAmt"
        Me.txtBAmt.Size = New System.Drawing.Size(128, 20)
        Me.txtBAmt.TabIndex = 0
        Me.txtBAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPAmt
        '
        Me.txtPAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtPAmt.Enabled = False
        Me.txtPAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAmt.Location = New System.Drawing.Point(848, 372)
        Me.txtPAmt.Name = "txtPAmt"
        Me.txtPAmt.Size = New System.Drawing.Size(113, 20)
        Me.txtPAmt.TabIndex = 0
        Me.txtPAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTAmt
        '
        Me.txtTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtTAmt.Enabled = False
        Me.txtTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTAmt.Location = New System.Drawing.Point(731, 372)
        Me.txtTAmt.Name = "txtTAmt"
        Me.txtTAmt.Size = New System.Drawing.Size(112, 20)
        Me.txtTAmt.TabIndex = 0
        Me.txtTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlOsRecievable
        '
        Me.PnlOsRecievable.Controls.Add(Me.GridOSRecievable)
        Me.PnlOsRecievable.Location = New System.Drawing.Point(3, 3)
        Me.PnlOsRecievable.Name = "PnlOsRecievable"
        Me.PnlOsRecievable.Size = New System.Drawing.Size(1119, 365)
        Me.PnlOsRecievable.TabIndex = 0
        '
        'GridOSRecievable
        '
        Me.GridOSRecievable.DataSource = Nothing
        Me.GridOSRecievable.Location = New System.Drawing.Point(4, 3)
        Me.GridOSRecievable.Name = "GridOSRecievable"
        Me.GridOSRecievable.OcxState = CType(resources.GetObject("GridOSRecievable.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridOSRecievable.Size = New System.Drawing.Size(1112, 357)
        Me.GridOSRecievable.TabIndex = 0
        '
        'TabCusItemD
        '
        Me.TabCusItemD.BackColor = System.Drawing.Color.White
        Me.TabCusItemD.Controls.Add(Me.Label4)
        Me.TabCusItemD.Controls.Add(Me.txtCusTotal)
        Me.TabCusItemD.Controls.Add(Me.Panel1)
        Me.TabCusItemD.Location = New System.Drawing.Point(4, 24)
        Me.TabCusItemD.Name = "TabCusItemD"
        Me.TabCusItemD.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCusItemD.Size = New System.Drawing.Size(1129, 397)
        Me.TabCusItemD.TabIndex = 4
        Me.TabCusItemD.Text = "Customer Item Details"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(746, 375)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, COLSalesAmtW0T)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Total"
        '
        'txtCusTotal
        '
        Me.txtCusTotal.BackColor = System.Drawing.SystemColors.Info
        Me.txtCusTotal.Enabled = False
        Me.txtCusTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCusTotal.Location = New System.Drawing.Point(791, 372)
        Me.txtCusTotal.Name = "txtCusTotal"
        Me.txtCusTotal.Size = New System.Drawing.Size(302, 20)
        Me.txtCusTotal.TabIndex = 0
        Me.txtCusTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GridCusDtls)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1119, 364)
        Me.Panel1.TabIndex = 0
        '
        'GridCusDtls
        '
        Me.GridCusDtls.DataSource = Nothing
        Me.GridCusDtls.Location = New System.Drawing.Point(0, 0)
        Me.GridCusDtls.Name = "GridCusDtls"
        Me.GridCusDtls.OcxState = CType(resources.GetObject("GridCusDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridCusDtls.Size = New System.Drawing.Size(1126, 355)
        Me.GridCusDtls.TabIndex = 0
        '
        'TabCuswisebilldtls
        '
        Me.TabCuswisebilldtls.Controls.Add(Me.Label5)
        Me.TabCuswisebilldtls.Controls.Add(Me.GrdCusWiseBilldtls)
        Me.TabCuswisebilldtls.Controls.Add(Me.TextBoxGrossAmount)
        Me.TabCuswisebilldtls.Controls.Add(Me.TextBoxTaxAmount)
        Me.TabCuswisebilldtls.Controls.Add(Me.TextBoxNetAmount)
        Me.TabCuswisebilldtls.Location = New System.Drawing.Point(4, 24)
        Me.TabCuswisebilldtls.Name = "TabCuswisebilldtls"
        Me.TabCuswisebilldtls.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCuswisebilldtls.Size = New System.Drawing.Size(1129, 397)
        Me.TabCuswisebilldtls.TabIndex = 5
        Me.TabCuswisebilldtls.Text = "Customer Bill Wise Details"
        Me.TabCuswisebilldtls.UseVisualStyleBackColor = True
        '
        'GrdCusWiseBilldtls
        '
        Me.GrdCusWiseBilldtls.DataSource = Nothing
        Me.GrdCusWiseBilldtls.Location = New System.Drawing.Point(4, 0)
        Me.GrdCusWiseBilldtls.Name = "GrdCusWiseBilldtls"
        Me.GrdCusWiseBilldtls.OcxState = CType(resources.GetObject("GrdCusWiseBilldtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdCusWiseBilldtls.Size = New System.Drawing.Size(1125, 358)
        Me.GrdCusWiseBilldtls.TabIndex = 0
        '
        'TabInvDetails
        '
        Me.TabInvDetails.Controls.Add(Me.Panel2)
        Me.TabInvDetails.Location = New System.Drawing.Point(4, 24)
        Me.TabInvDetails.Name = "TabInvDetails"
        Me.TabInvDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInvDetails.Size = New System.Drawing.Size(1129, 397)
        Me.TabInvDetails.TabIndex = 6
        Me.TabInvDetails.Text = "Invoice wise Details"
        Me.TabInvDetails.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(49, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(912, 334)
        Me.Panel2.TabIndex = 0
        '
        'txtsalesman
        '
        Me.txtsalesman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtsalesman.Location = New System.Drawing.Point(918, 8)
        Me.txtsalesman.Name = "txtsalesman"
        Me.txtsalesman.Size = New System.Drawing.Size(127, 21)
        Me.txtsalesman.TabIndex = 2
        Me.txtsalesman.Text = " "
        Me.txtsalesman.Visible = False
        '
        'lblSalesMan
        '
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesMan.Location = New System.Drawing.Point(844, 9)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(74, COLPurAmt)
        Me.lblSalesMan.TabIndex = 0
        Me.lblSalesMan.Text = "Prepared By"
        Me.lblSalesMan.Visible = False
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(69, 32)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(COLNonTaxableAmt, COLPurAmt)
        Me.LabelCustError.TabIndex = 0
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.Color.White
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(84, 5)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(286, 21)
        Me.TextBoxCompany.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, COLPurAmt)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        '
        'LabelNameError
        '
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(69, 8)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(COLNonTaxableAmt, COLPurAmt)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(905, 61)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(62, 27)
        Me.ButtonCancel.TabIndex = COLPurAmt
        Me.ButtonCancel.Text = "Clear"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(83, 30)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(287, 21)
        Me.TextBoxCustomer.TabIndex = 1
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(5, 29)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, COLPurAmt)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(973, 61)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(72, 27)
        Me.ButtonShowReport.TabIndex = COLSalesAmtWT
        Me.ButtonShowReport.Text = "Print"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'Buttonload
        '
        Me.Buttonload.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Buttonload.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Buttonload.Location = New System.Drawing.Point(828, 61)
        Me.Buttonload.Name = "Buttonload"
        Me.Buttonload.Size = New System.Drawing.Size(73, 27)
        Me.Buttonload.TabIndex = COLSalesAmtW0T
        Me.Buttonload.Text = "Load"
        Me.Buttonload.UseVisualStyleBackColor = False
        '
        'FormDCReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1141, 590)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormDCReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.PnlSD.ResumeLayout(False)
        Me.PnlSD.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabSalesRegister.ResumeLayout(False)
        Me.PnlSalesRegister.ResumeLayout(False)
        CType(Me.GridSalesRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDN.ResumeLayout(False)
        Me.PnlDeliveryNote.ResumeLayout(False)
        CType(Me.GridDN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStamtAccntCus.ResumeLayout(False)
        Me.TabStamtAccntCus.PerformLayout()
        Me.PnlCusSOA.ResumeLayout(False)
        CType(Me.GridCusSOA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOSRecievable.ResumeLayout(False)
        Me.TabOSRecievable.PerformLayout()
        Me.PnlOsRecievable.ResumeLayout(False)
        CType(Me.GridOSRecievable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCusItemD.ResumeLayout(False)
        Me.TabCusItemD.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridCusDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCuswisebilldtls.ResumeLayout(False)
        Me.TabCuswisebilldtls.PerformLayout()
        CType(Me.GrdCusWiseBilldtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInvDetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
