Namespace ELMEVEX
Partial Class FormCustomerOutstandingBalanceDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCustomerOutstandingBalanceDetails))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkOnAccChecked = New System.Windows.Forms.CheckBox()
        Me.txtsalesman = New System.Windows.Forms.TextBox()
        Me.lblSalesMan = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxtotal = New System.Windows.Forms.TextBox()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.TextBoxBal = New System.Windows.Forms.TextBox()
        Me.TextBoxPaidAmt = New System.Windows.Forms.TextBox()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Labeldelaydays = New System.Windows.Forms.Label()
        Me.LabelPayMode = New System.Windows.Forms.Label()
        Me.ComboBoxPayMode = New System.Windows.Forms.ComboBox()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox()
        Me.ChkWithProfit = New System.Windows.Forms.CheckBox()
        Me.PnlSD = New System.Windows.Forms.Panel()
        Me.RbtDetail = New System.Windows.Forms.RadioButton()
        Me.RbtSummary = New System.Windows.Forms.RadioButton()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.chkboxbillwise = New System.Windows.Forms.CheckBox()
        Me.TextBoxbranch = New System.Windows.Forms.TextBox()
        Me.txtBranchName = New System.Windows.Forms.TextBox()
        Me.lblBranchName = New System.Windows.Forms.Label()
        Me.TextBoxdelaydays = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox()
        Me.LabelDateType = New System.Windows.Forms.Label()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelCustError = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBoxNameCustomername = New System.Windows.Forms.TextBox()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextBoxCusCreditDays = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.Label3)
        Me.panelFooter.Controls.Add(Me.chkOnAccChecked)
        Me.panelFooter.Controls.Add(Me.txtsalesman)
        Me.panelFooter.Controls.Add(Me.lblSalesMan)
        Me.panelFooter.Location = New System.Drawing.Point(0, 451)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(845, 34)
        Me.panelFooter.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightBlue
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(19, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(243, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Double Click on Bill No for more detail"
        '
        'chkOnAccChecked
        '
        Me.chkOnAccChecked.AutoSize = True
        Me.chkOnAccChecked.Location = New System.Drawing.Point(894, 245)
        Me.chkOnAccChecked.Name = "chkOnAccChecked"
        Me.chkOnAccChecked.Size = New System.Drawing.Size(102, 17)
        Me.chkOnAccChecked.TabIndex = 2
        Me.chkOnAccChecked.Text = "OnAccChecked"
        Me.chkOnAccChecked.UseVisualStyleBackColor = True
        Me.chkOnAccChecked.Visible = False
        '
        'txtsalesman
        '
        Me.txtsalesman.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtsalesman.Location = New System.Drawing.Point(637, 4)
        Me.txtsalesman.Name = "txtsalesman"
        Me.txtsalesman.Size = New System.Drawing.Size(63, 21)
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
        Me.Label4.Location = New System.Drawing.Point(165, 382)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Total"
        '
        'TextBoxtotal
        '
        Me.TextBoxtotal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxtotal.Location = New System.Drawing.Point(493, 379)
        Me.TextBoxtotal.Name = "TextBoxtotal"
        Me.TextBoxtotal.ReadOnly = True
        Me.TextBoxtotal.Size = New System.Drawing.Size(118, 21)
        Me.TextBoxtotal.TabIndex = 0
        Me.TextBoxtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.ButtonShowReport)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(845, 35)
        Me.PanelHeader.TabIndex = 0
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(746, 3)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 29)
        Me.ButtonShowReport.TabIndex = 8
        Me.ButtonShowReport.Text = "Load"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        Me.ButtonShowReport.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(-1, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(845, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Customer Outstanding Balance Details"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.Panel1)
        Me.PanelBody.Controls.Add(Me.Label4)
        Me.PanelBody.Controls.Add(Me.TextBoxBal)
        Me.PanelBody.Controls.Add(Me.TextBoxPaidAmt)
        Me.PanelBody.Controls.Add(Me.TextBoxtotal)
        Me.PanelBody.Controls.Add(Me.GridDetails)
        Me.PanelBody.Controls.Add(Me.Button1)
        Me.PanelBody.Controls.Add(Me.Labeldelaydays)
        Me.PanelBody.Controls.Add(Me.LabelPayMode)
        Me.PanelBody.Controls.Add(Me.ComboBoxPayMode)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Controls.Add(Me.chkboxbillwise)
        Me.PanelBody.Controls.Add(Me.TextBoxbranch)
        Me.PanelBody.Controls.Add(Me.txtBranchName)
        Me.PanelBody.Controls.Add(Me.lblBranchName)
        Me.PanelBody.Controls.Add(Me.TextBoxdelaydays)
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.DateTimePickerToDate)
        Me.PanelBody.Controls.Add(Me.LabelTo)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFromDate)
        Me.PanelBody.Controls.Add(Me.LabelDate)
        Me.PanelBody.Controls.Add(Me.ComboBoxDateType)
        Me.PanelBody.Controls.Add(Me.LabelDateType)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Location = New System.Drawing.Point(-4, 35)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(849, 413)
        Me.PanelBody.TabIndex = 2
        '
        'TextBoxBal
        '
        Me.TextBoxBal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBal.Location = New System.Drawing.Point(235, 379)
        Me.TextBoxBal.Name = "TextBoxBal"
        Me.TextBoxBal.ReadOnly = True
        Me.TextBoxBal.Size = New System.Drawing.Size(118, 21)
        Me.TextBoxBal.TabIndex = 0
        Me.TextBoxBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPaidAmt
        '
        Me.TextBoxPaidAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxPaidAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPaidAmt.Location = New System.Drawing.Point(362, 379)
        Me.TextBoxPaidAmt.Name = "TextBoxPaidAmt"
        Me.TextBoxPaidAmt.ReadOnly = True
        Me.TextBoxPaidAmt.Size = New System.Drawing.Size(118, 21)
        Me.TextBoxPaidAmt.TabIndex = 0
        Me.TextBoxPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(8, 46)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(837, 326)
        Me.GridDetails.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(979, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 29)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Labeldelaydays
        '
        Me.Labeldelaydays.AutoSize = True
        Me.Labeldelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labeldelaydays.Location = New System.Drawing.Point(441, 79)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(68, 15)
        Me.Labeldelaydays.TabIndex = 0
        Me.Labeldelaydays.Text = "Delay Days"
        Me.Labeldelaydays.Visible = False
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
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(898, 15)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 29)
        Me.ButtonCancel.TabIndex = 9
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        Me.ButtonCancel.Visible = False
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
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(1063, 15)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 29)
        Me.ButtonExit.TabIndex = 44
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = False
        Me.ButtonExit.Visible = False
        '
        'chkboxbillwise
        '
        Me.chkboxbillwise.AutoSize = True
        Me.chkboxbillwise.Checked = True
        Me.chkboxbillwise.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxbillwise.Location = New System.Drawing.Point(822, 50)
        Me.chkboxbillwise.Name = "chkboxbillwise"
        Me.chkboxbillwise.Size = New System.Drawing.Size(66, 17)
        Me.chkboxbillwise.TabIndex = 19
        Me.chkboxbillwise.Text = "Bill Wise"
        Me.chkboxbillwise.UseVisualStyleBackColor = True
        Me.chkboxbillwise.Visible = False
        '
        'TextBoxbranch
        '
        Me.TextBoxbranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxbranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxbranch.Location = New System.Drawing.Point(501, 103)
        Me.TextBoxbranch.Name = "TextBoxbranch"
        Me.TextBoxbranch.Size = New System.Drawing.Size(206, 21)
        Me.TextBoxbranch.TabIndex = 2
        Me.TextBoxbranch.Visible = False
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.SystemColors.Info
        Me.txtBranchName.Enabled = False
        Me.txtBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranchName.Location = New System.Drawing.Point(502, 77)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(202, 21)
        Me.txtBranchName.TabIndex = 2
        Me.txtBranchName.Visible = False
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Enabled = False
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchName.Location = New System.Drawing.Point(393, 81)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(101, 15)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Company Branch"
        Me.lblBranchName.Visible = False
        '
        'TextBoxdelaydays
        '
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(568, 79)
        Me.TextBoxdelaydays.MaxLength = 4
        Me.TextBoxdelaydays.Name = "TextBoxdelaydays"
        Me.TextBoxdelaydays.Size = New System.Drawing.Size(147, 21)
        Me.TextBoxdelaydays.TabIndex = 7
        Me.TextBoxdelaydays.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(393, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Customer Branch"
        Me.Label2.Visible = False
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(468, 130)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(221, 21)
        Me.DateTimePickerToDate.TabIndex = 6
        Me.DateTimePickerToDate.Visible = False
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(415, 133)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To Date"
        Me.LabelTo.Visible = False
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(320, 131)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(284, 21)
        Me.DateTimePickerFromDate.TabIndex = 5
        Me.DateTimePickerFromDate.Visible = False
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(249, 134)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        Me.LabelDate.Visible = False
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(82, 131)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(356, 23)
        Me.ComboBoxDateType.TabIndex = 4
        Me.ComboBoxDateType.Visible = False
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(10, 133)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        Me.LabelDateType.Visible = False
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(10, 106)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        Me.LabelCustomerName.Visible = False
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(83, 105)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(500, 21)
        Me.TextBoxCustomer.TabIndex = 3
        Me.TextBoxCustomer.Visible = False
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(83, 79)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(500, 21)
        Me.TextBoxCompany.TabIndex = 1
        Me.TextBoxCompany.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company"
        Me.Label1.Visible = False
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(70, 102)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(12, 15)
        Me.LabelCustError.TabIndex = 0
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBoxCusCreditDays)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBoxNameCustomername)
        Me.Panel1.Controls.Add(Me.LabelName)
        Me.Panel1.Location = New System.Drawing.Point(8, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(836, 33)
        Me.Panel1.TabIndex = 20
        '
        'TextBoxNameCustomername
        '
        Me.TextBoxNameCustomername.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxNameCustomername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNameCustomername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNameCustomername.ForeColor = System.Drawing.Color.Black
        Me.TextBoxNameCustomername.Location = New System.Drawing.Point(82, 6)
        Me.TextBoxNameCustomername.MaxLength = 100
        Me.TextBoxNameCustomername.Name = "TextBoxNameCustomername"
        Me.TextBoxNameCustomername.ReadOnly = True
        Me.TextBoxNameCustomername.Size = New System.Drawing.Size(356, 21)
        Me.TextBoxNameCustomername.TabIndex = 3
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelName.Location = New System.Drawing.Point(16, 10)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(60, 15)
        Me.LabelName.TabIndex = 2
        Me.LabelName.Text = "Customer"
        '
        'TextBoxCusCreditDays
        '
        Me.TextBoxCusCreditDays.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCusCreditDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCusCreditDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCusCreditDays.Location = New System.Drawing.Point(554, 6)
        Me.TextBoxCusCreditDays.MaxLength = 100
        Me.TextBoxCusCreditDays.Name = "TextBoxCusCreditDays"
        Me.TextBoxCusCreditDays.ReadOnly = True
        Me.TextBoxCusCreditDays.Size = New System.Drawing.Size(116, 21)
        Me.TextBoxCusCreditDays.TabIndex = 5
        Me.TextBoxCusCreditDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(475, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Credit Days"
        '
        'FormCustomerOutstandingBalanceDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(846, 485)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Name = "FormCustomerOutstandingBalanceDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.PnlSD.ResumeLayout(False)
        Me.PnlSD.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
