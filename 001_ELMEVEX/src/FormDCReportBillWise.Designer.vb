Namespace ELMEVEX
Partial Class FormDCReportBillWise
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDCReportBillWise))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.chkOnAccChecked = New System.Windows.Forms.CheckBox()
        Me.TextBoxalt = New System.Windows.Forms.TextBox()
        Me.txtsalesman = New System.Windows.Forms.TextBox()
        Me.lblSalesMan = New System.Windows.Forms.Label()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.ChkBranch = New System.Windows.Forms.CheckBox()
        Me.BtnExcel = New System.Windows.Forms.Button()
        Me.LabelType = New System.Windows.Forms.Label()
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.chkboxbillwise = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBranchName = New System.Windows.Forms.Label()
        Me.TextBoxbranch = New System.Windows.Forms.TextBox()
        Me.txtBranchName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxBal = New System.Windows.Forms.TextBox()
        Me.TextBoxPaidAmt = New System.Windows.Forms.TextBox()
        Me.TextBoxtotal = New System.Windows.Forms.TextBox()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LabelDateType = New System.Windows.Forms.Label()
        Me.LabelCustError = New System.Windows.Forms.Label()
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkDaysFilter = New System.Windows.Forms.CheckBox()
        Me.CmbDelayCredit = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TBDelayCreditTo = New System.Windows.Forms.TextBox()
        Me.TBDelayCreditFrom = New System.Windows.Forms.TextBox()
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PnlSD.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.panelFooter.Location = New System.Drawing.Point(0, 540)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1180, 49)
        Me.panelFooter.TabIndex = 1
        '
        'chkOnAccChecked
        '
        Me.chkOnAccChecked.AutoSize = True
        Me.chkOnAccChecked.Location = New System.Drawing.Point(894, 10)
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
        Me.TextBoxalt.Location = New System.Drawing.Point(6, 10)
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
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        Me.imgIcon.Images.SetKeyName(17, "file_Exel_download_icon-icons.com_68955 (1).ico")
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1180, 35)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1186, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Customer Outstanding Billwise"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBox5)
        Me.PanelBody.Controls.Add(Me.ChkBranch)
        Me.PanelBody.Controls.Add(Me.BtnExcel)
        Me.PanelBody.Controls.Add(Me.LabelType)
        Me.PanelBody.Controls.Add(Me.ComboBoxType)
        Me.PanelBody.Controls.Add(Me.chkboxbillwise)
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.lblBranchName)
        Me.PanelBody.Controls.Add(Me.TextBoxbranch)
        Me.PanelBody.Controls.Add(Me.txtBranchName)
        Me.PanelBody.Controls.Add(Me.Label4)
        Me.PanelBody.Controls.Add(Me.TextBoxBal)
        Me.PanelBody.Controls.Add(Me.TextBoxPaidAmt)
        Me.PanelBody.Controls.Add(Me.TextBoxtotal)
        Me.PanelBody.Controls.Add(Me.GridDetails)
        Me.PanelBody.Controls.Add(Me.Button1)
        Me.PanelBody.Controls.Add(Me.LabelDateType)
        Me.PanelBody.Controls.Add(Me.LabelCustError)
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
        Me.PanelBody.Location = New System.Drawing.Point(-4, 35)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1184, 499)
        Me.PanelBody.TabIndex = 2
        '
        'ChkBranch
        '
        Me.ChkBranch.AutoSize = True
        Me.ChkBranch.Checked = True
        Me.ChkBranch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBranch.Location = New System.Drawing.Point(767, 25)
        Me.ChkBranch.Name = "ChkBranch"
        Me.ChkBranch.Size = New System.Drawing.Size(89, 17)
        Me.ChkBranch.TabIndex = 29
        Me.ChkBranch.Text = "Need Branch"
        Me.ChkBranch.UseVisualStyleBackColor = True
        '
        'BtnExcel
        '
        Me.BtnExcel.BackColor = System.Drawing.Color.White
        Me.BtnExcel.FlatAppearance.BorderColor = System.Drawing.Color.DarkGreen
        Me.BtnExcel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BtnExcel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.BtnExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExcel.ForeColor = System.Drawing.Color.DarkGreen
        Me.BtnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnExcel.ImageIndex = 17
        Me.BtnExcel.ImageList = Me.imgIcon
        Me.BtnExcel.Location = New System.Drawing.Point(1100, 49)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Padding = New System.Windows.Forms.Padding(2)
        Me.BtnExcel.Size = New System.Drawing.Size(75, 30)
        Me.BtnExcel.TabIndex = 28
        Me.BtnExcel.Text = "Excel"
        Me.BtnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnExcel.UseVisualStyleBackColor = False
        '
        'LabelType
        '
        Me.LabelType.AutoSize = True
        Me.LabelType.BackColor = System.Drawing.Color.Transparent
        Me.LabelType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelType.Location = New System.Drawing.Point(564, 61)
        Me.LabelType.Name = "LabelType"
        Me.LabelType.Size = New System.Drawing.Size(33, 15)
        Me.LabelType.TabIndex = 23
        Me.LabelType.Text = "Type"
        '
        'ComboBoxType
        '
        Me.ComboBoxType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.IntegralHeight = False
        Me.ComboBoxType.ItemHeight = 15
        Me.ComboBoxType.Items.AddRange(New Object() {"Select", "Corporate", "Retailer", "Dealer", "Distributor", "OEM", "End User"})
        Me.ComboBoxType.Location = New System.Drawing.Point(605, 57)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(149, 23)
        Me.ComboBoxType.TabIndex = 22
        '
        'chkboxbillwise
        '
        Me.chkboxbillwise.AutoSize = True
        Me.chkboxbillwise.Checked = True
        Me.chkboxbillwise.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxbillwise.Location = New System.Drawing.Point(767, 4)
        Me.chkboxbillwise.Name = "chkboxbillwise"
        Me.chkboxbillwise.Size = New System.Drawing.Size(66, 17)
        Me.chkboxbillwise.TabIndex = 19
        Me.chkboxbillwise.Text = "Bill Wise"
        Me.chkboxbillwise.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(393, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Customer Branch"
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Enabled = False
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchName.Location = New System.Drawing.Point(393, 8)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(101, 15)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Company Branch"
        '
        'TextBoxbranch
        '
        Me.TextBoxbranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxbranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxbranch.Location = New System.Drawing.Point(501, 30)
        Me.TextBoxbranch.Name = "TextBoxbranch"
        Me.TextBoxbranch.Size = New System.Drawing.Size(253, 21)
        Me.TextBoxbranch.TabIndex = 2
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.SystemColors.Info
        Me.txtBranchName.Enabled = False
        Me.txtBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBranchName.Location = New System.Drawing.Point(502, 4)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(252, 21)
        Me.txtBranchName.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(541, 470)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Total"
        '
        'TextBoxBal
        '
        Me.TextBoxBal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBal.Location = New System.Drawing.Point(868, 465)
        Me.TextBoxBal.Name = "TextBoxBal"
        Me.TextBoxBal.ReadOnly = True
        Me.TextBoxBal.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxBal.TabIndex = 0
        Me.TextBoxBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxPaidAmt
        '
        Me.TextBoxPaidAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxPaidAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPaidAmt.Location = New System.Drawing.Point(734, 465)
        Me.TextBoxPaidAmt.Name = "TextBoxPaidAmt"
        Me.TextBoxPaidAmt.ReadOnly = True
        Me.TextBoxPaidAmt.Size = New System.Drawing.Size(128, 21)
        Me.TextBoxPaidAmt.TabIndex = 0
        Me.TextBoxPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxtotal
        '
        Me.TextBoxtotal.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxtotal.Location = New System.Drawing.Point(611, 464)
        Me.TextBoxtotal.Name = "TextBoxtotal"
        Me.TextBoxtotal.ReadOnly = True
        Me.TextBoxtotal.Size = New System.Drawing.Size(118, 21)
        Me.TextBoxtotal.TabIndex = 0
        Me.TextBoxtotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(11, 86)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1172, 371)
        Me.GridDetails.TabIndex = 18
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(933, 49)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 29)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Print"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(11, 60)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(70, 29)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(12, 15)
        Me.LabelCustError.TabIndex = 0
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'TextBoxdelaydays
        '
        Me.TextBoxdelaydays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxdelaydays.Location = New System.Drawing.Point(568, 6)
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
        Me.Labeldelaydays.Location = New System.Drawing.Point(441, 6)
        Me.Labeldelaydays.Name = "Labeldelaydays"
        Me.Labeldelaydays.Size = New System.Drawing.Size(68, 15)
        Me.Labeldelaydays.TabIndex = 0
        Me.Labeldelaydays.Text = "Delay Days"
        Me.Labeldelaydays.Visible = False
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(82, 58)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(161, 23)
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
        Me.LabelTo.Location = New System.Drawing.Point(415, 60)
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
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(468, 57)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 6
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(320, 58)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(89, 21)
        Me.DateTimePickerFromDate.TabIndex = 5
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(83, 6)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(305, 21)
        Me.TextBoxCompany.TabIndex = 1
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(249, 61)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 9)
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
        Me.LabelNameError.Location = New System.Drawing.Point(70, 0)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(12, 15)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(851, 49)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 29)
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
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(83, 32)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(305, 21)
        Me.TextBoxCustomer.TabIndex = 3
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(10, 33)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 0
        Me.LabelCustomerName.Text = "Ledger"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(767, 50)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 29)
        Me.ButtonShowReport.TabIndex = 8
        Me.ButtonShowReport.Text = "Load"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(1017, 50)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 29)
        Me.ButtonExit.TabIndex = 11
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TBDelayCreditFrom)
        Me.GroupBox5.Controls.Add(Me.CmbDelayCredit)
        Me.GroupBox5.Controls.Add(Me.ChkDaysFilter)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.TBDelayCreditTo)
        Me.GroupBox5.Location = New System.Drawing.Point(855, -2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(324, 42)
        Me.GroupBox5.TabIndex = 107
        Me.GroupBox5.TabStop = False
        '
        'ChkDaysFilter
        '
        Me.ChkDaysFilter.AutoSize = True
        Me.ChkDaysFilter.Checked = True
        Me.ChkDaysFilter.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkDaysFilter.Location = New System.Drawing.Point(6, 16)
        Me.ChkDaysFilter.Name = "ChkDaysFilter"
        Me.ChkDaysFilter.Size = New System.Drawing.Size(75, 17)
        Me.ChkDaysFilter.TabIndex = 35
        Me.ChkDaysFilter.Text = "Days Filter"
        Me.ChkDaysFilter.UseVisualStyleBackColor = True
        '
        'CmbDelayCredit
        '
        Me.CmbDelayCredit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDelayCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbDelayCredit.FormattingEnabled = True
        Me.CmbDelayCredit.IntegralHeight = False
        Me.CmbDelayCredit.ItemHeight = 15
        Me.CmbDelayCredit.Items.AddRange(New Object() {"Delay Days", "Credit Days"})
        Me.CmbDelayCredit.Location = New System.Drawing.Point(82, 12)
        Me.CmbDelayCredit.Name = "CmbDelayCredit"
        Me.CmbDelayCredit.Size = New System.Drawing.Size(92, 23)
        Me.CmbDelayCredit.TabIndex = 36
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(179, 15)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(39, 15)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "From "
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(258, 15)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(21, 15)
        Me.Label47.TabIndex = 32
        Me.Label47.Text = "To"
        '
        'TBDelayCreditTo
        '
        Me.TBDelayCreditTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBDelayCreditTo.Location = New System.Drawing.Point(279, 12)
        Me.TBDelayCreditTo.Name = "TBDelayCreditTo"
        Me.TBDelayCreditTo.Size = New System.Drawing.Size(41, 21)
        Me.TBDelayCreditTo.TabIndex = 34
        '
        'TBDelayCreditFrom
        '
        Me.TBDelayCreditFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBDelayCreditFrom.Location = New System.Drawing.Point(217, 12)
        Me.TBDelayCreditFrom.Name = "TBDelayCreditFrom"
        Me.TBDelayCreditFrom.Size = New System.Drawing.Size(41, 21)
        Me.TBDelayCreditFrom.TabIndex = 33
        '
        'FormDCReportBillWise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1183, 593)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormDCReportBillWise"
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
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
