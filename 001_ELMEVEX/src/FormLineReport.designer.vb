Namespace ELMEVEX
Partial Class FormLineReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLineReport))
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.LabelPayMode = New System.Windows.Forms.Label
        Me.PnlSD = New System.Windows.Forms.Panel
        Me.RbtDetail = New System.Windows.Forms.RadioButton
        Me.RbtSummary = New System.Windows.Forms.RadioButton
        Me.Labeldelaydays = New System.Windows.Forms.Label
        Me.TextBoxdelaydays = New System.Windows.Forms.TextBox
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBoxbranch = New System.Windows.Forms.TextBox
        Me.GrpPrint = New System.Windows.Forms.GroupBox
        Me.rbFormat1 = New System.Windows.Forms.RadioButton
        Me.rbFormat2 = New System.Windows.Forms.RadioButton
        Me.lblOpeningBal = New System.Windows.Forms.Label
        Me.txtCreditOpngBal = New System.Windows.Forms.TextBox
        Me.txtDebitOpngBal = New System.Windows.Forms.TextBox
        Me.ChkIncludePDC = New System.Windows.Forms.CheckBox
        Me.GrpLederType = New System.Windows.Forms.GroupBox
        Me.RbtSupplier = New System.Windows.Forms.RadioButton
        Me.RbtCustomer = New System.Windows.Forms.RadioButton
        Me.label7 = New System.Windows.Forms.Label
        Me.label8 = New System.Windows.Forms.Label
        Me.txtClosingDebit = New System.Windows.Forms.TextBox
        Me.txtClosingCredit = New System.Windows.Forms.TextBox
        Me.TxttotalCredit = New System.Windows.Forms.TextBox
        Me.TxtTotalDebit = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GrdDtls = New AxFPSpreadADO.AxfpSpread
        Me.LabelCustError = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox
        Me.LabelDateType = New System.Windows.Forms.Label
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker
        Me.LabelDate = New System.Windows.Forms.Label
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelCustomerName = New System.Windows.Forms.Label
        Me.ButtonPrint = New System.Windows.Forms.Button
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.panelFooter.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GrpPrint.SuspendLayout()
        Me.GrpLederType.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GrdDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.SuspendLayout()
        'panelFooter
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.LabelPayMode)
        Me.panelFooter.Controls.Add(Me.PnlSD)
        Me.panelFooter.Controls.Add(Me.Labeldelaydays)
        Me.panelFooter.Controls.Add(Me.TextBoxdelaydays)
        Me.panelFooter.Controls.Add(Me.ComboBoxPayMode)
        Me.panelFooter.Location = New System.Drawing.Point(0, 548)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1251, 37)
        Me.panelFooter.TabIndex = 1
        'LabelPayMode
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(652, 10)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(62, 15)
        Me.LabelPayMode.TabIndex = 15
        Me.LabelPayMode.Text = "Pay Mode"
        Me.LabelPayMode.Visible = False
        'PnlSD
        Me.PnlSD.Controls.Add(Me.RbtDetail)
        Me.PnlSD.Controls.Add(Me.RbtSummary)
        Me.PnlSD.Location = New System.Drawing.Point(78, 7)
        Me.PnlSD.Name = "PnlSD"
        Me.PnlSD.Size = New System.Drawing.Size(259, 21)
        Me.PnlSD.TabIndex = 21
        Me.PnlSD.Visible = False
        'RbtDetail
        Me.RbtDetail.AutoSize = True
        Me.RbtDetail.Location = New System.Drawing.Point(141, 1)
        Me.RbtDetail.Name = "RbtDetail"
        Me.RbtDetail.Size = New System.Drawing.Size(52, 17)
        Me.RbtDetail.TabIndex = 0
        Me.RbtDetail.Text = "Detail"
        Me.RbtDetail.UseVisualStyleBackColor = True
        Me.RbtDetail.Visible = False
        'RbtSummary
        Me.RbtSummary.AutoSize = True
        Me.RbtSummary.Checked = True
        Me.RbtSummary.Location = New System.Drawing.Point(22, 1)
        Me.RbtSummary.Name = "RbtSummary"
        Me.RbtSummary.Size = New System.Drawing.Size(68, 17)
        Me.RbtSummary.TabIndex = 0
        Me.RbtSummary.TabStop = True
        Me.RbtSummary.Text = "Summary"
        Me.RbtSummary.UseVisualStyleBackColor = True
        Me.RbtSummary.Visible = False
        'Labeldelaydays
        Me.Labeldelaydays.AutoSize = True
        Me.Labeldelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldelaydays.Location = New System.Drawing.Point(491, 6)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(68, 15)
        Me.Labeldelaydays.TabIndex = 13
        Me.Labeldelaydays.Text = "Delay Days"
        Me.Labeldelaydays.Visible = False
        'TextBoxdelaydays
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(568, 7)
        Me.TextBoxdelaydays.MaxLength = 4
        Me.TextBoxdelaydays.Name = "TextBoxdelaydays"
        Me.TextBoxdelaydays.Size = New System.Drawing.Size(78, 21)
        Me.TextBoxdelaydays.TabIndex = 14
        Me.TextBoxdelaydays.Visible = False
        'ComboBoxPayMode
        Me.ComboBoxPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxPayMode.FormattingEnabled = True
        Me.ComboBoxPayMode.Items.AddRange(New Object() {"Credit", "Cash", "Both"})
        Me.ComboBoxPayMode.Location = New System.Drawing.Point(718, 7)
        Me.ComboBoxPayMode.Name = "ComboBoxPayMode"
        Me.ComboBoxPayMode.Size = New System.Drawing.Size(77, 23)
        Me.ComboBoxPayMode.TabIndex = 14
        Me.ComboBoxPayMode.Visible = False
        'PanelHeader
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1251, 38)
        Me.PanelHeader.TabIndex = 0
        'LabelCaption
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1245, 32)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Ledger Balance Report"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'PanelBody
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.TextBoxbranch)
        Me.PanelBody.Controls.Add(Me.GrpPrint)
        Me.PanelBody.Controls.Add(Me.lblOpeningBal)
        Me.PanelBody.Controls.Add(Me.txtCreditOpngBal)
        Me.PanelBody.Controls.Add(Me.txtDebitOpngBal)
        Me.PanelBody.Controls.Add(Me.ChkIncludePDC)
        Me.PanelBody.Controls.Add(Me.GrpLederType)
        Me.PanelBody.Controls.Add(Me.label7)
        Me.PanelBody.Controls.Add(Me.label8)
        Me.PanelBody.Controls.Add(Me.txtClosingDebit)
        Me.PanelBody.Controls.Add(Me.txtClosingCredit)
        Me.PanelBody.Controls.Add(Me.TxttotalCredit)
        Me.PanelBody.Controls.Add(Me.TxtTotalDebit)
        Me.PanelBody.Controls.Add(Me.Panel1)
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.ButtonPrint)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Location = New System.Drawing.Point(0, 38)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1251, 511)
        Me.PanelBody.TabIndex = 2
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(612, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 15)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Branch"
        Me.Label2.Visible = False
        'TextBoxbranch
        Me.TextBoxbranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxbranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxbranch.Location = New System.Drawing.Point(663, 47)
        Me.TextBoxbranch.Name = "TextBoxbranch"
        Me.TextBoxbranch.Size = New System.Drawing.Size(164, 21)
        Me.TextBoxbranch.TabIndex = 28
        Me.TextBoxbranch.Visible = False
        'GrpPrint
        Me.GrpPrint.Controls.Add(Me.rbFormat1)
        Me.GrpPrint.Controls.Add(Me.rbFormat2)
        Me.GrpPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpPrint.Location = New System.Drawing.Point(7, 463)
        Me.GrpPrint.Name = "GrpPrint"
        Me.GrpPrint.Size = New System.Drawing.Size(194, 42)
        Me.GrpPrint.TabIndex = 13
        Me.GrpPrint.TabStop = False
        Me.GrpPrint.Text = "Print Format"
        'rbFormat1
        Me.rbFormat1.AutoSize = True
        Me.rbFormat1.Checked = True
        Me.rbFormat1.Location = New System.Drawing.Point(15, 18)
        Me.rbFormat1.Name = "rbFormat1"
        Me.rbFormat1.Size = New System.Drawing.Size(74, 19)
        Me.rbFormat1.TabIndex = 14
        Me.rbFormat1.TabStop = True
        Me.rbFormat1.Text = "Format 1"
        Me.rbFormat1.UseVisualStyleBackColor = True
        'rbFormat2
        Me.rbFormat2.AutoSize = True
        Me.rbFormat2.Location = New System.Drawing.Point(106, 18)
        Me.rbFormat2.Name = "rbFormat2"
        Me.rbFormat2.Size = New System.Drawing.Size(74, 19)
        Me.rbFormat2.TabIndex = 15
        Me.rbFormat2.Text = "Format 2"
        Me.rbFormat2.UseVisualStyleBackColor = True
        Me.rbFormat2.Visible = False
        'lblOpeningBal
        Me.lblOpeningBal.AutoSize = True
        Me.lblOpeningBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpeningBal.Location = New System.Drawing.Point(877, 439)
        Me.lblOpeningBal.Name = "lblOpeningBal"
        Me.lblOpeningBal.Size = New System.Drawing.Size(102, 15)
        Me.lblOpeningBal.TabIndex = 26
        Me.lblOpeningBal.Text = "Opening Balance"
        'txtCreditOpngBal
        Me.txtCreditOpngBal.BackColor = System.Drawing.SystemColors.Info
        Me.txtCreditOpngBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditOpngBal.Location = New System.Drawing.Point(1106, 434)
        Me.txtCreditOpngBal.Name = "txtCreditOpngBal"
        Me.txtCreditOpngBal.ReadOnly = True
        Me.txtCreditOpngBal.Size = New System.Drawing.Size(113, 21)
        Me.txtCreditOpngBal.TabIndex = 25
        Me.txtCreditOpngBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtDebitOpngBal
        Me.txtDebitOpngBal.BackColor = System.Drawing.SystemColors.Info
        Me.txtDebitOpngBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitOpngBal.Location = New System.Drawing.Point(983, 433)
        Me.txtDebitOpngBal.Name = "txtDebitOpngBal"
        Me.txtDebitOpngBal.ReadOnly = True
        Me.txtDebitOpngBal.Size = New System.Drawing.Size(118, 21)
        Me.txtDebitOpngBal.TabIndex = 24
        Me.txtDebitOpngBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'ChkIncludePDC
        Me.ChkIncludePDC.AutoSize = True
        Me.ChkIncludePDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkIncludePDC.Location = New System.Drawing.Point(860, 8)
        Me.ChkIncludePDC.Name = "ChkIncludePDC"
        Me.ChkIncludePDC.Size = New System.Drawing.Size(94, 19)
        Me.ChkIncludePDC.TabIndex = 2
        Me.ChkIncludePDC.Text = "Include PDC"
        Me.ChkIncludePDC.UseVisualStyleBackColor = True
        'GrpLederType
        Me.GrpLederType.Controls.Add(Me.RbtSupplier)
        Me.GrpLederType.Controls.Add(Me.RbtCustomer)
        Me.GrpLederType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpLederType.Location = New System.Drawing.Point(960, 0)
        Me.GrpLederType.Name = "GrpLederType"
        Me.GrpLederType.Size = New System.Drawing.Size(242, 38)
        Me.GrpLederType.TabIndex = 3
        Me.GrpLederType.TabStop = False
        Me.GrpLederType.Text = "Ledger Type"
        'RbtSupplier
        Me.RbtSupplier.AutoSize = True
        Me.RbtSupplier.Location = New System.Drawing.Point(154, 15)
        Me.RbtSupplier.Name = "RbtSupplier"
        Me.RbtSupplier.Size = New System.Drawing.Size(71, 19)
        Me.RbtSupplier.TabIndex = 5
        Me.RbtSupplier.TabStop = True
        Me.RbtSupplier.Text = "Supplier"
        Me.RbtSupplier.UseVisualStyleBackColor = True
        'RbtCustomer
        Me.RbtCustomer.AutoSize = True
        Me.RbtCustomer.Checked = True
        Me.RbtCustomer.Location = New System.Drawing.Point(18, 15)
        Me.RbtCustomer.Name = "RbtCustomer"
        Me.RbtCustomer.Size = New System.Drawing.Size(78, 19)
        Me.RbtCustomer.TabIndex = 4
        Me.RbtCustomer.TabStop = True
        Me.RbtCustomer.Text = "Customer"
        Me.RbtCustomer.UseVisualStyleBackColor = True
        'label7
        Me.label7.AutoSize = True
        Me.label7.BackColor = System.Drawing.Color.Transparent
        Me.label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label7.Location = New System.Drawing.Point(870, 487)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(96, 15)
        Me.label7.TabIndex = 0
        Me.label7.Text = "Closing Balance"
        'label8
        Me.label8.AutoSize = True
        Me.label8.BackColor = System.Drawing.Color.Transparent
        Me.label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label8.Location = New System.Drawing.Point(928, 463)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(37, 15)
        Me.label8.TabIndex = 0
        Me.label8.Text = "Total "
        'txtClosingDebit
        Me.txtClosingDebit.BackColor = System.Drawing.SystemColors.Info
        Me.txtClosingDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClosingDebit.Location = New System.Drawing.Point(983, 484)
        Me.txtClosingDebit.MaxLength = 50
        Me.txtClosingDebit.Name = "txtClosingDebit"
        Me.txtClosingDebit.ReadOnly = True
        Me.txtClosingDebit.Size = New System.Drawing.Size(118, 21)
        Me.txtClosingDebit.TabIndex = 0
        Me.txtClosingDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtClosingCredit
        Me.txtClosingCredit.BackColor = System.Drawing.SystemColors.Info
        Me.txtClosingCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClosingCredit.Location = New System.Drawing.Point(1107, 484)
        Me.txtClosingCredit.MaxLength = 50
        Me.txtClosingCredit.Name = "txtClosingCredit"
        Me.txtClosingCredit.ReadOnly = True
        Me.txtClosingCredit.Size = New System.Drawing.Size(113, 21)
        Me.txtClosingCredit.TabIndex = 0
        Me.txtClosingCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxttotalCredit
        Me.TxttotalCredit.BackColor = System.Drawing.SystemColors.Info
        Me.TxttotalCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxttotalCredit.Location = New System.Drawing.Point(1106, 459)
        Me.TxttotalCredit.MaxLength = 50
        Me.TxttotalCredit.Name = "TxttotalCredit"
        Me.TxttotalCredit.ReadOnly = True
        Me.TxttotalCredit.Size = New System.Drawing.Size(114, 21)
        Me.TxttotalCredit.TabIndex = 0
        Me.TxttotalCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'TxtTotalDebit
        Me.TxtTotalDebit.BackColor = System.Drawing.SystemColors.Info
        Me.TxtTotalDebit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalDebit.Location = New System.Drawing.Point(983, 459)
        Me.TxtTotalDebit.MaxLength = 50
        Me.TxtTotalDebit.Name = "TxtTotalDebit"
        Me.TxtTotalDebit.ReadOnly = True
        Me.TxtTotalDebit.Size = New System.Drawing.Size(118, 21)
        Me.TxtTotalDebit.TabIndex = 0
        Me.TxtTotalDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Panel1
        Me.Panel1.Controls.Add(Me.GrdDtls)
        Me.Panel1.Location = New System.Drawing.Point(5, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1239, 353)
        Me.Panel1.TabIndex = 22
        'GrdDtls
        Me.GrdDtls.DataSource = Nothing
        Me.GrdDtls.Location = New System.Drawing.Point(6, 4)
        Me.GrdDtls.Name = "GrdDtls"
        Me.GrdDtls.OcxState = CType(resources.GetObject("GrdDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdDtls.Size = New System.Drawing.Size(1230, 345)
        Me.GrdDtls.TabIndex = 12
        'LabelCustError
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(490, 4)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(12, 15)
        Me.LabelCustError.TabIndex = 0
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        'TextBoxCompany
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(78, 5)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(350, 21)
        Me.TextBoxCompany.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        'ButtonCancel
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(1045, 42)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 30)
        Me.ButtonCancel.TabIndex = 11
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        'GroupBoxDateSelection
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelTo)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerToDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerFromDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDate)
        Me.GroupBoxDateSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(4, 28)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(607, 46)
        Me.GroupBoxDateSelection.TabIndex = 6
        Me.GroupBoxDateSelection.TabStop = False
        Me.GroupBoxDateSelection.Text = "Date Selection"
        'LabelDateType
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(6, 20)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        'ComboBoxDateType
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(74, 16)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(203, 23)
        Me.ComboBoxDateType.TabIndex = 7
        'LabelTo
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(450, 20)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To Date"
        'DateTimePickerToDate
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(506, 17)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 9
        'DateTimePickerFromDate
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(354, 17)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerFromDate.TabIndex = 8
        'LabelDate
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(283, 20)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        'TextBoxCustomer
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(502, 6)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(328, 21)
        Me.TextBoxCustomer.TabIndex = 1
        'LabelCustomerName
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(436, 9)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        'ButtonPrint
        Me.ButtonPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrint.Location = New System.Drawing.Point(966, 42)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(75, 30)
        Me.ButtonPrint.TabIndex = 11
        Me.ButtonPrint.Text = "Print"
        Me.ButtonPrint.UseVisualStyleBackColor = False
        'ButtonShowReport
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(888, 42)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 30)
        Me.ButtonShowReport.TabIndex = 10
        Me.ButtonShowReport.Text = "View"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        'ButtonExit
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(1125, 42)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 30)
        Me.ButtonExit.TabIndex = 12
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = False
        'FormLineReport
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1251, 585)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormLineReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger Balance Report"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PnlSD.ResumeLayout(False)
        Me.PnlSD.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GrpPrint.ResumeLayout(False)
        Me.GrpPrint.PerformLayout()
        Me.GrpLederType.ResumeLayout(False)
        Me.GrpLederType.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GrdDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
