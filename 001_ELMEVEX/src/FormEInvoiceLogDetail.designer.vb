Namespace ELMEVEX
Partial Class FormEInvoiceLogDetail
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEInvoiceLogDetail))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.chkOnAccChecked = New System.Windows.Forms.CheckBox()
        Me.TextBoxalt = New System.Windows.Forms.TextBox()
        Me.txtsalesman = New System.Windows.Forms.TextBox()
        Me.lblSalesMan = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxBal = New System.Windows.Forms.TextBox()
        Me.TextBoxtotal = New System.Windows.Forms.TextBox()
        Me.TextBoxPaidAmt = New System.Windows.Forms.TextBox()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelNameError = New System.Windows.Forms.Label()
        Me.chkboxbillwise = New System.Windows.Forms.CheckBox()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.TextBoxbranch = New System.Windows.Forms.TextBox()
        Me.lblBranchName = New System.Windows.Forms.Label()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.LabelCustError = New System.Windows.Forms.Label()
        Me.txtBranchName = New System.Windows.Forms.TextBox()
        Me.TextBoxdelaydays = New System.Windows.Forms.TextBox()
        Me.Labeldelaydays = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.TextboxBillNo = New System.Windows.Forms.TextBox()
        Me.LabelBillNo = New System.Windows.Forms.Label()
        Me.Cmbpaymentmode = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.LabelDateType = New System.Windows.Forms.Label()
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox()
        Me.LabelPayMode = New System.Windows.Forms.Label()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox()
        Me.ChkWithProfit = New System.Windows.Forms.CheckBox()
        Me.PnlSD = New System.Windows.Forms.Panel()
        Me.RbtDetail = New System.Windows.Forms.RadioButton()
        Me.RbtSummary = New System.Windows.Forms.RadioButton()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.chkOnAccChecked)
        Me.panelFooter.Controls.Add(Me.TextBoxalt)
        Me.panelFooter.Controls.Add(Me.txtsalesman)
        Me.panelFooter.Controls.Add(Me.lblSalesMan)
        Me.panelFooter.Controls.Add(Me.Label4)
        Me.panelFooter.Controls.Add(Me.TextBoxBal)
        Me.panelFooter.Controls.Add(Me.TextBoxtotal)
        Me.panelFooter.Controls.Add(Me.TextBoxPaidAmt)
        Me.panelFooter.Location = New System.Drawing.Point(0, 488)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1275, 37)
        Me.panelFooter.TabIndex = 1
        '
        'chkOnAccChecked
        '
        Me.chkOnAccChecked.AutoSize = True
        Me.chkOnAccChecked.Location = New System.Drawing.Point(894, ColErrorMessage)
        Me.chkOnAccChecked.Name = "chkOnAccChecked"
        Me.chkOnAccChecked.Size = New System.Drawing.Size(102, 17)
        Me.chkOnAccChecked.TabIndex = 2
        Me.chkOnAccChecked.Text = "OnAccChecked"
        Me.chkOnAccChecked.UseVisualStyleBackColor = True
        Me.chkOnAccChecked.Visible = False
        '
        'TextBoxalt
        '
        Me.TextBoxalt.BackColor = System.Drawing.Color.LightBlue
        Me.TextBoxalt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBoxalt.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxalt.ForeColor = System.Drawing.Color.Navy
        Me.TextBoxalt.Location = New System.Drawing.Point(6, ColErrorMessage)
        Me.TextBoxalt.Name = "TextBoxalt"
        Me.TextBoxalt.Size = New System.Drawing.Size(333, 15)
        Me.TextBoxalt.TabIndex = 0
        Me.TextBoxalt.Text = "Double Click on Bill No for more detail"
        Me.TextBoxalt.Visible = False
        '
        'txtsalesman
        '
        Me.txtsalesman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtsalesman.Location = New System.Drawing.Point(464, 4)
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
        Me.lblSalesMan.Location = New System.Drawing.Point(333, 7)
        Me.lblSalesMan.Name = "lblSalesMan"
        Me.lblSalesMan.Size = New System.Drawing.Size(66, 15)
        Me.lblSalesMan.TabIndex = 0
        Me.lblSalesMan.Text = "Sales Man"
        Me.lblSalesMan.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(781, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Total"
        Me.Label4.Visible = False
        '
        'TextBoxBal
        '
        Me.TextBoxBal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBal.Location = New System.Drawing.Point(1132, 9)
        Me.TextBoxBal.Name = "TextBoxBal"
        Me.TextBoxBal.ReadOnly = True
        Me.TextBoxBal.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxBal.TabIndex = 0
        Me.TextBoxBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxBal.Visible = False
        '
        'TextBoxtotal
        '
        Me.TextBoxtotal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxtotal.Location = New System.Drawing.Point(863, 5)
        Me.TextBoxtotal.Name = "TextBoxtotal"
        Me.TextBoxtotal.ReadOnly = True
        Me.TextBoxtotal.Size = New System.Drawing.Size(118, 21)
        Me.TextBoxtotal.TabIndex = 0
        Me.TextBoxtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxtotal.Visible = False
        '
        'TextBoxPaidAmt
        '
        Me.TextBoxPaidAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxPaidAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPaidAmt.Location = New System.Drawing.Point(1006, 3)
        Me.TextBoxPaidAmt.Name = "TextBoxPaidAmt"
        Me.TextBoxPaidAmt.ReadOnly = True
        Me.TextBoxPaidAmt.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxPaidAmt.TabIndex = 0
        Me.TextBoxPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxPaidAmt.Visible = False
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.Label3)
        Me.PanelHeader.Controls.Add(Me.Label1)
        Me.PanelHeader.Controls.Add(Me.ComboBox1)
        Me.PanelHeader.Controls.Add(Me.Button1)
        Me.PanelHeader.Controls.Add(Me.LabelNameError)
        Me.PanelHeader.Controls.Add(Me.chkboxbillwise)
        Me.PanelHeader.Controls.Add(Me.TextBoxCompany)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.Label2)
        Me.PanelHeader.Controls.Add(Me.TextBoxCustomer)
        Me.PanelHeader.Controls.Add(Me.TextBoxbranch)
        Me.PanelHeader.Controls.Add(Me.lblBranchName)
        Me.PanelHeader.Controls.Add(Me.LabelCustomerName)
        Me.PanelHeader.Controls.Add(Me.LabelCustError)
        Me.PanelHeader.Controls.Add(Me.txtBranchName)
        Me.PanelHeader.Controls.Add(Me.TextBoxdelaydays)
        Me.PanelHeader.Controls.Add(Me.Labeldelaydays)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1239, 35)
        Me.PanelHeader.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(142, ColSuccessMessage)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 15)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Generated Type"
        Me.Label3.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, Colstatus_code)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        Me.Label1.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"E-Invoice", "E-Way Bill"})
        Me.ComboBox1.Location = New System.Drawing.Point(249, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(43, 24)
        Me.ComboBox1.TabIndex = 87
        Me.ComboBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1156, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 29)
        Me.Button1.TabIndex = ColErrorMessage
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'LabelNameError
        '
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(88, 3)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(Colstatus_code, 15)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        Me.LabelNameError.Visible = False
        '
        'chkboxbillwise
        '
        Me.chkboxbillwise.AutoSize = True
        Me.chkboxbillwise.Checked = True
        Me.chkboxbillwise.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxbillwise.Location = New System.Drawing.Point(1023, Colstatus_code)
        Me.chkboxbillwise.Name = "chkboxbillwise"
        Me.chkboxbillwise.Size = New System.Drawing.Size(66, 17)
        Me.chkboxbillwise.TabIndex = 19
        Me.chkboxbillwise.Text = "Bill Wise"
        Me.chkboxbillwise.UseVisualStyleBackColor = True
        Me.chkboxbillwise.Visible = False
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(100, 9)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(31, 21)
        Me.TextBoxCompany.TabIndex = 1
        Me.TextBoxCompany.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(-1, 6)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1186, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "API Response Log"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1020, Colstatus_code)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Customer Branch"
        Me.Label2.Visible = False
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(79, 6)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(104, 21)
        Me.TextBoxCustomer.TabIndex = 3
        Me.TextBoxCustomer.Visible = False
        '
        'TextBoxbranch
        '
        Me.TextBoxbranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxbranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxbranch.Location = New System.Drawing.Point(1128, 7)
        Me.TextBoxbranch.Name = "TextBoxbranch"
        Me.TextBoxbranch.Size = New System.Drawing.Size(57, 21)
        Me.TextBoxbranch.TabIndex = 2
        Me.TextBoxbranch.Visible = False
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Enabled = False
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchName.Location = New System.Drawing.Point(277, 7)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(101, 15)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Company Branch"
        Me.lblBranchName.Visible = False
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(6, 7)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        Me.LabelCustomerName.Visible = False
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(61, 9)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(Colstatus_code, 15)
        Me.LabelCustError.TabIndex = 0
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.SystemColors.Info
        Me.txtBranchName.Enabled = False
        Me.txtBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranchName.Location = New System.Drawing.Point(386, 3)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(75, 21)
        Me.txtBranchName.TabIndex = 2
        Me.txtBranchName.Visible = False
        '
        'TextBoxdelaydays
        '
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(818, ColErrorMessage)
        Me.TextBoxdelaydays.MaxLength = 4
        Me.TextBoxdelaydays.Name = "TextBoxdelaydays"
        Me.TextBoxdelaydays.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxdelaydays.TabIndex = 7
        Me.TextBoxdelaydays.Visible = False
        '
        'Labeldelaydays
        '
        Me.Labeldelaydays.AutoSize = True
        Me.Labeldelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldelaydays.Location = New System.Drawing.Point(691, ColErrorMessage)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(68, 15)
        Me.Labeldelaydays.TabIndex = 0
        Me.Labeldelaydays.Text = "Delay Days"
        Me.Labeldelaydays.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.TextboxBillNo)
        Me.PanelBody.Controls.Add(Me.LabelBillNo)
        Me.PanelBody.Controls.Add(Me.Cmbpaymentmode)
        Me.PanelBody.Controls.Add(Me.Label11)
        Me.PanelBody.Controls.Add(Me.GridDetails)
        Me.PanelBody.Controls.Add(Me.LabelDateType)
        Me.PanelBody.Controls.Add(Me.ComboBoxDateType)
        Me.PanelBody.Controls.Add(Me.LabelPayMode)
        Me.PanelBody.Controls.Add(Me.LabelTo)
        Me.PanelBody.Controls.Add(Me.ComboBoxPayMode)
        Me.PanelBody.Controls.Add(Me.DateTimePickerToDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFromDate)
        Me.PanelBody.Controls.Add(Me.LabelDate)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Location = New System.Drawing.Point(-4, 35)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1279, 451)
        Me.PanelBody.TabIndex = 2
        '
        'TextboxBillNo
        '
        Me.TextboxBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxBillNo.Location = New System.Drawing.Point(941, 3)
        Me.TextboxBillNo.MaxLength = 50
        Me.TextboxBillNo.Name = "TextboxBillNo"
        Me.TextboxBillNo.Size = New System.Drawing.Size(92, 21)
        Me.TextboxBillNo.TabIndex = 86
        '
        'LabelBillNo
        '
        Me.LabelBillNo.AutoSize = True
        Me.LabelBillNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelBillNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBillNo.Location = New System.Drawing.Point(864, 7)
        Me.LabelBillNo.Name = "LabelBillNo"
        Me.LabelBillNo.Size = New System.Drawing.Size(71, 15)
        Me.LabelBillNo.TabIndex = 85
        Me.LabelBillNo.Text = "Voucher No"
        '
        'Cmbpaymentmode
        '
        Me.Cmbpaymentmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbpaymentmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Cmbpaymentmode.FormattingEnabled = True
        Me.Cmbpaymentmode.Items.AddRange(New Object() {"ALL", "SALES", "DELIVERY CHALLAN", "CREDIT NOTE"})
        Me.Cmbpaymentmode.Location = New System.Drawing.Point(663, 4)
        Me.Cmbpaymentmode.Name = "Cmbpaymentmode"
        Me.Cmbpaymentmode.Size = New System.Drawing.Size(195, 23)
        Me.Cmbpaymentmode.TabIndex = 83
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(582, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 15)
        Me.Label11.TabIndex = 84
        Me.Label11.Text = "Voucher Type"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(ColSuccessMessage, 35)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1263, 407)
        Me.GridDetails.TabIndex = 18
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(6, 9)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(68, 4)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(192, 23)
        Me.ComboBoxDateType.TabIndex = 4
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
        Me.LabelTo.Location = New System.Drawing.Point(432, 7)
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
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(488, 4)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 6
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(337, 6)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(89, 21)
        Me.DateTimePickerFromDate.TabIndex = 5
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(266, 9)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(1118, 0)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(71, 29)
        Me.ButtonCancel.TabIndex = 9
        Me.ButtonCancel.Text = "Cancel"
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
        Me.GroupBoxDateSelection.TabIndex = 9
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
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(1040, 1)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(71, 29)
        Me.ButtonShowReport.TabIndex = 8
        Me.ButtonShowReport.Text = "Load"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(1195, 0)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(71, 29)
        Me.ButtonExit.TabIndex = ColSuccessMessage
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'FormEInvoiceLogDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1278, 525)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormEInvoiceLogDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.PnlSD.ResumeLayout(False)
        Me.PnlSD.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
