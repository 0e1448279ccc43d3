Namespace ELMEVEX
Partial Class FormPaymentReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPaymentReport))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.TextBoxalt = New System.Windows.Forms.TextBox()
        Me.txtsalesman = New System.Windows.Forms.TextBox()
        Me.lblSalesMan = New System.Windows.Forms.Label()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelCustError = New System.Windows.Forms.Label()
        Me.LabelChqueNo = New System.Windows.Forms.Label()
        Me.tbChequeno = New System.Windows.Forms.TextBox()
        Me.TabControlReport = New System.Windows.Forms.TabControl()
        Me.TabPagePayment = New System.Windows.Forms.TabPage()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.TabPageReceipt = New System.Windows.Forms.TabPage()
        Me.GrdDtl = New AxFPSpreadADO.AxfpSpread()
        Me.TextBoxClsoingBal = New System.Windows.Forms.TextBox()
        Me.LabelCB = New System.Windows.Forms.Label()
        Me.lblBranchName = New System.Windows.Forms.Label()
        Me.txtBranchName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxBal = New System.Windows.Forms.TextBox()
        Me.TextBoxPaidAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxtotal = New System.Windows.Forms.TextBox()
        Me.BtPrint = New System.Windows.Forms.Button()
        Me.LabelDateType = New System.Windows.Forms.Label()
        Me.TextBoxdelaydays = New System.Windows.Forms.TextBox()
        Me.Labeldelaydays = New System.Windows.Forms.Label()
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox()
        Me.LabelPayMode = New System.Windows.Forms.Label()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelNameError = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox()
        Me.ChkWithProfit = New System.Windows.Forms.CheckBox()
        Me.PnlSD = New System.Windows.Forms.Panel()
        Me.RbtDetail = New System.Windows.Forms.RadioButton()
        Me.RbtSummary = New System.Windows.Forms.RadioButton()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.TabControlReport.SuspendLayout()
        Me.TabPagePayment.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageReceipt.SuspendLayout()
        CType(Me.GrdDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.TextBoxalt)
        Me.panelFooter.Controls.Add(Me.txtsalesman)
        Me.panelFooter.Controls.Add(Me.lblSalesMan)
        Me.panelFooter.Location = New System.Drawing.Point(0, 528)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1243, 37)
        Me.panelFooter.TabIndex = 1
        '
        'TextBoxalt
        '
        Me.TextBoxalt.BackColor = System.Drawing.Color.LightBlue
        Me.TextBoxalt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxalt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxalt.ForeColor = System.Drawing.Color.Blue
        Me.TextBoxalt.Location = New System.Drawing.Point(3, 9)
        Me.TextBoxalt.Name = "TextBoxalt"
        Me.TextBoxalt.Size = New System.Drawing.Size(333, 14)
        Me.TextBoxalt.TabIndex = 0
        Me.TextBoxalt.Text = "Double Click on Voucher No for more detail"
        Me.TextBoxalt.Visible = False
        '
        'txtsalesman
        '
        Me.txtsalesman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtsalesman.Location = New System.Drawing.Point(784, 3)
        Me.txtsalesman.Name = "txtsalesman"
        Me.txtsalesman.Size = New System.Drawing.Size(239, 21)
        Me.txtsalesman.TabIndex = 0
        Me.txtsalesman.Text = " "
        Me.txtsalesman.Visible = False
        '
        'lblSalesMan
        '
        Me.lblSalesMan.AutoSize = True
        Me.lblSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesMan.Location = New System.Drawing.Point(653, 6)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(66, 15)
        Me.lblSalesMan.TabIndex = 0
        Me.lblSalesMan.Text = "Sales Man"
        Me.lblSalesMan.Visible = False
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1243, 35)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1237, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Payment/Receipt Register"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Controls.Add(Me.LabelChqueNo)
        Me.PanelBody.Controls.Add(Me.tbChequeno)
        Me.PanelBody.Controls.Add(Me.TabControlReport)
        Me.PanelBody.Controls.Add(Me.TextBoxClsoingBal)
        Me.PanelBody.Controls.Add(Me.LabelCB)
        Me.PanelBody.Controls.Add(Me.lblBranchName)
        Me.PanelBody.Controls.Add(Me.txtBranchName)
        Me.PanelBody.Controls.Add(Me.Label4)
        Me.PanelBody.Controls.Add(Me.TextBoxBal)
        Me.PanelBody.Controls.Add(Me.TextBoxPaidAmt)
        Me.PanelBody.Controls.Add(Me.TextBoxtotal)
        Me.PanelBody.Controls.Add(Me.BtPrint)
        Me.PanelBody.Controls.Add(Me.LabelDateType)
        Me.PanelBody.Controls.Add(Me.TextBoxdelaydays)
        Me.PanelBody.Controls.Add(Me.Labeldelaydays)
        Me.PanelBody.Controls.Add(Me.ComboBoxDateType)
        Me.PanelBody.Controls.Add(Me.LabelPayMode)
        Me.PanelBody.Controls.Add(Me.LabelTo)
        Me.PanelBody.Controls.Add(Me.ComboBoxPayMode)
        Me.PanelBody.Controls.Add(Me.DateTimePickerToDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFromDate)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.LabelDate)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.LabelNameError)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Location = New System.Drawing.Point(0, 35)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1243, 495)
        Me.PanelBody.TabIndex = 2
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(63, 34)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(12, 15)
        Me.LabelCustError.TabIndex = 24
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'LabelChqueNo
        '
        Me.LabelChqueNo.AutoSize = True
        Me.LabelChqueNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelChqueNo.Location = New System.Drawing.Point(373, 33)
        Me.LabelChqueNo.Name = "LabelChqueNo"
        Me.LabelChqueNo.Size = New System.Drawing.Size(69, 15)
        Me.LabelChqueNo.TabIndex = 23
        Me.LabelChqueNo.Text = "Cheque No"
        '
        'tbChequeno
        '
        Me.tbChequeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbChequeno.Location = New System.Drawing.Point(443, 30)
        Me.tbChequeno.MaxLength = 100
        Me.tbChequeno.Name = "tbChequeno"
        Me.tbChequeno.Size = New System.Drawing.Size(124, 21)
        Me.tbChequeno.TabIndex = 6
        '
        'TabControlReport
        '
        Me.TabControlReport.Controls.Add(Me.TabPagePayment)
        Me.TabControlReport.Controls.Add(Me.TabPageReceipt)
        Me.TabControlReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlReport.Location = New System.Drawing.Point(8, 61)
        Me.TabControlReport.Name = "TabControlReport"
        Me.TabControlReport.SelectedIndex = 0
        Me.TabControlReport.Size = New System.Drawing.Size(1228, 429)
        Me.TabControlReport.TabIndex = 21
        Me.TabControlReport.Tag = ""
        '
        'TabPagePayment
        '
        Me.TabPagePayment.BackColor = System.Drawing.Color.White
        Me.TabPagePayment.Controls.Add(Me.GridDetails)
        Me.TabPagePayment.Location = New System.Drawing.Point(4, 24)
        Me.TabPagePayment.Name = "TabPagePayment"
        Me.TabPagePayment.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePayment.Size = New System.Drawing.Size(1220, 401)
        Me.TabPagePayment.TabIndex = 0
        Me.TabPagePayment.Tag = "PaymentReport"
        Me.TabPagePayment.Text = "Payment Register"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(6, 2)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1210, 394)
        Me.GridDetails.TabIndex = 0
        '
        'TabPageReceipt
        '
        Me.TabPageReceipt.BackColor = System.Drawing.Color.White
        Me.TabPageReceipt.Controls.Add(Me.GrdDtl)
        Me.TabPageReceipt.Location = New System.Drawing.Point(4, 24)
        Me.TabPageReceipt.Name = "TabPageReceipt"
        Me.TabPageReceipt.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageReceipt.Size = New System.Drawing.Size(1220, 401)
        Me.TabPageReceipt.TabIndex = 1
        Me.TabPageReceipt.Tag = "ReceiptReport"
        Me.TabPageReceipt.Text = "Receipt Register"
        '
        'GrdDtl
        '
        Me.GrdDtl.DataSource = Nothing
        Me.GrdDtl.Location = New System.Drawing.Point(4, 4)
        Me.GrdDtl.Name = "GrdDtl"
        Me.GrdDtl.OcxState = CType(resources.GetObject("GrdDtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdDtl.Size = New System.Drawing.Size(1210, 371)
        Me.GrdDtl.TabIndex = 0
        '
        'TextBoxClsoingBal
        '
        Me.TextBoxClsoingBal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxClsoingBal.Location = New System.Drawing.Point(610, 633)
        Me.TextBoxClsoingBal.Name = "TextBoxClsoingBal"
        Me.TextBoxClsoingBal.ReadOnly = True
        Me.TextBoxClsoingBal.Size = New System.Drawing.Size(102, 20)
        Me.TextBoxClsoingBal.TabIndex = 20
        Me.TextBoxClsoingBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxClsoingBal.Visible = False
        '
        'LabelCB
        '
        Me.LabelCB.AutoSize = True
        Me.LabelCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCB.Location = New System.Drawing.Point(829, 636)
        Me.LabelCB.Name = "LabelCB"
        Me.LabelCB.Size = New System.Drawing.Size(111, 15)
        Me.LabelCB.TabIndex = 19
        Me.LabelCB.Text = "Closing Balance"
        Me.LabelCB.Visible = False
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Enabled = False
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchName.Location = New System.Drawing.Point(373, 6)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(46, 15)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Branch"
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.SystemColors.Info
        Me.txtBranchName.Enabled = False
        Me.txtBranchName.Location = New System.Drawing.Point(443, 3)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(226, 20)
        Me.txtBranchName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(370, 607)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Total"
        Me.Label4.Visible = False
        '
        'TextBoxBal
        '
        Me.TextBoxBal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBal.Location = New System.Drawing.Point(610, 605)
        Me.TextBoxBal.Name = "TextBoxBal"
        Me.TextBoxBal.ReadOnly = True
        Me.TextBoxBal.Size = New System.Drawing.Size(102, 20)
        Me.TextBoxBal.TabIndex = 0
        Me.TextBoxBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxBal.Visible = False
        '
        'TextBoxPaidAmt
        '
        Me.TextBoxPaidAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxPaidAmt.Location = New System.Drawing.Point(515, 605)
        Me.TextBoxPaidAmt.Name = "TextBoxPaidAmt"
        Me.TextBoxPaidAmt.ReadOnly = True
        Me.TextBoxPaidAmt.Size = New System.Drawing.Size(89, 20)
        Me.TextBoxPaidAmt.TabIndex = 0
        Me.TextBoxPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPaidAmt.Visible = False
        '
        'TextBoxtotal
        '
        Me.TextBoxtotal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxtotal.Location = New System.Drawing.Point(412, 605)
        Me.TextBoxtotal.Name = "TextBoxtotal"
        Me.TextBoxtotal.ReadOnly = True
        Me.TextBoxtotal.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxtotal.TabIndex = 0
        Me.TextBoxtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxtotal.Visible = False
        '
        'BtPrint
        '
        Me.BtPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtPrint.Location = New System.Drawing.Point(951, 30)
        Me.BtPrint.Name = "BtPrint"
        Me.BtPrint.Size = New System.Drawing.Size(72, 27)
        Me.BtPrint.TabIndex = 8
        Me.BtPrint.Text = "Print"
        Me.BtPrint.UseVisualStyleBackColor = False
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(684, 7)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        '
        'TextBoxdelaydays
        '
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(117, 136)
        Me.TextBoxdelaydays.MaxLength = 4
        Me.TextBoxdelaydays.Name = "TextBoxdelaydays"
        Me.TextBoxdelaydays.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxdelaydays.TabIndex = 0
        Me.TextBoxdelaydays.Visible = False
        '
        'Labeldelaydays
        '
        Me.Labeldelaydays.AutoSize = True
        Me.Labeldelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldelaydays.Location = New System.Drawing.Point(COLRemark, 138)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(87, 15)
        Me.Labeldelaydays.TabIndex = 0
        Me.Labeldelaydays.Text = "Delay Days    >"
        Me.Labeldelaydays.Visible = False
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(746, 3)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(128, 23)
        Me.ComboBoxDateType.TabIndex = 2
        '
        'LabelPayMode
        '
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(181, 169)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(62, 15)
        Me.LabelPayMode.TabIndex = 15
        Me.LabelPayMode.Text = "Pay Mode"
        Me.LabelPayMode.Visible = False
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(1040, 7)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To Date"
        '
        'ComboBoxPayMode
        '
        Me.ComboBoxPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Credit", "Cash", "Both"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(253, 202)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(90, 23)
        Me.ComboBoxPayMode.TabIndex = 14
        Me.ComboBoxPayMode.Visible = False
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(1096, 4)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 4
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(945, 4)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(89, 21)
        Me.DateTimePickerFromDate.TabIndex = 3
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(75, 3)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(291, 21)
        Me.TextBoxCompany.TabIndex = 0
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(876, 7)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        '
        'LabelNameError
        '
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(63, 2)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(12, 15)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(1032, 30)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(72, 27)
        Me.ButtonCancel.TabIndex = 9
        Me.ButtonCancel.Text = "Clear"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'GroupBoxDateSelection
        '
        Me.GroupBoxDateSelection.Controls.Add(Me.ChkWithProfit)
        Me.GroupBoxDateSelection.Controls.Add(Me.PnlSD)
        Me.GroupBoxDateSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(4, 178)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(372, 132)
        Me.GroupBoxDateSelection.TabIndex = 0
        Me.GroupBoxDateSelection.TabStop = False
        Me.GroupBoxDateSelection.Text = "Date Selection"
        '
        'ChkWithProfit
        '
        Me.ChkWithProfit.AutoSize = True
        Me.ChkWithProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkWithProfit.Location = New System.Drawing.Point(249, 105)
        Me.ChkWithProfit.Name = "ChkWithProfit"
        Me.ChkWithProfit.Size = New System.Drawing.Size(81, 19)
        Me.ChkWithProfit.TabIndex = 22
        Me.ChkWithProfit.Text = "With Profit"
        Me.ChkWithProfit.UseVisualStyleBackColor = True
        Me.ChkWithProfit.Visible = False
        '
        'PnlSD
        '
        Me.PnlSD.Controls.Add(Me.RbtDetail)
        Me.PnlSD.Controls.Add(Me.RbtSummary)
        Me.PnlSD.Location = New System.Drawing.Point(9, 103)
        Me.PnlSD.Name = "PnlSD"
        Me.PnlSD.Size = New System.Drawing.Size(222, 21)
        Me.PnlSD.TabIndex = 21
        Me.PnlSD.Visible = False
        '
        'RbtDetail
        '
        Me.RbtDetail.AutoSize = True
        Me.RbtDetail.Location = New System.Drawing.Point(141, 1)
        Me.RbtDetail.Name = "RbtDetail"
        Me.RbtDetail.Size = New System.Drawing.Size(57, 19)
        Me.RbtDetail.TabIndex = 0
        Me.RbtDetail.Text = "Detail"
        Me.RbtDetail.UseVisualStyleBackColor = True
        Me.RbtDetail.Visible = False
        '
        'RbtSummary
        '
        Me.RbtSummary.AutoSize = True
        Me.RbtSummary.Checked = True
        Me.RbtSummary.Location = New System.Drawing.Point(22, 1)
        Me.RbtSummary.Name = "RbtSummary"
        Me.RbtSummary.Size = New System.Drawing.Size(78, 19)
        Me.RbtSummary.TabIndex = 0
        Me.RbtSummary.TabStop = True
        Me.RbtSummary.Text = "Summary"
        Me.RbtSummary.UseVisualStyleBackColor = True
        Me.RbtSummary.Visible = False
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(75, 30)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(292, 21)
        Me.TextBoxCustomer.TabIndex = 5
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(5, 33)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(870, 30)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(72, 27)
        Me.ButtonShowReport.TabIndex = 7
        Me.ButtonShowReport.Text = "Load"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(1113, 30)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(72, 27)
        Me.ButtonExit.TabIndex = COLRemark
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'FormPaymentReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1244, 565)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KeyPreview = True
        Me.Name = "FormPaymentReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Register"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.TabControlReport.ResumeLayout(False)
        Me.TabPagePayment.ResumeLayout(False)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageReceipt.ResumeLayout(False)
        CType(Me.GrdDtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.PnlSD.ResumeLayout(False)
        Me.PnlSD.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
