Namespace ELMEVEX
Partial Class FormItemDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormItemDetails))
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.LabelCusBranch = New System.Windows.Forms.Label
        Me.TextBoxCusBranch = New System.Windows.Forms.TextBox
        Me.LabelCustError = New System.Windows.Forms.Label
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelCustomerName = New System.Windows.Forms.Label
        Me.cbNegativeStock = New System.Windows.Forms.CheckBox
        Me.lblBranchName = New System.Windows.Forms.Label
        Me.txtBranchName = New System.Windows.Forms.TextBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabLedgerDtls = New System.Windows.Forms.TabPage
        Me.PnlLedgerItemsDtls = New System.Windows.Forms.Panel
        Me.TabStockDtls = New System.Windows.Forms.TabPage
        Me.PnlSStockDtls = New System.Windows.Forms.Panel
        Me.tabFastMoving = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabBillWiseItemDtls = New System.Windows.Forms.TabPage
        Me.LabelItemName = New System.Windows.Forms.Label
        Me.TextBoxCategory = New System.Windows.Forms.TextBox
        Me.LabelCategory = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.lablecompany = New System.Windows.Forms.Label
        Me.LabelNameError = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox
        Me.LabelDateType = New System.Windows.Forms.Label
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker
        Me.LabelDate = New System.Windows.Forms.Label
        Me.TextBoxItem = New System.Windows.Forms.TextBox
        Me.LabelItem = New System.Windows.Forms.Label
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.GridLedgerIW = New AxFPSpreadADO.AxfpSpread
        Me.GridStockDtls = New AxFPSpreadADO.AxfpSpread
        Me.GridFastMoving = New AxFPSpreadADO.AxfpSpread
        Me.GrdItemWiseCusDtls = New AxFPSpreadADO.AxfpSpread
        Me.PanelBody.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabLedgerDtls.SuspendLayout()
        Me.PnlLedgerItemsDtls.SuspendLayout()
        Me.TabStockDtls.SuspendLayout()
        Me.PnlSStockDtls.SuspendLayout()
        Me.tabFastMoving.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabBillWiseItemDtls.SuspendLayout()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        CType(Me.GridLedgerIW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridStockDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridFastMoving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdItemWiseCusDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelCusBranch)
        Me.PanelBody.Controls.Add(Me.TextBoxCusBranch)
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.cbNegativeStock)
        Me.PanelBody.Controls.Add(Me.lblBranchName)
        Me.PanelBody.Controls.Add(Me.txtBranchName)
        Me.PanelBody.Controls.Add(Me.TabControl)
        Me.PanelBody.Controls.Add(Me.LabelItemName)
        Me.PanelBody.Controls.Add(Me.TextBoxCategory)
        Me.PanelBody.Controls.Add(Me.LabelCategory)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.lablecompany)
        Me.PanelBody.Controls.Add(Me.LabelNameError)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.TextBoxItem)
        Me.PanelBody.Controls.Add(Me.LabelItem)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonLoad)
        Me.PanelBody.Location = New System.Drawing.Point(0, 31)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1253, 514)
        Me.PanelBody.TabIndex = 4
        '
        'LabelCusBranch
        '
        Me.LabelCusBranch.AutoSize = True
        Me.LabelCusBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCusBranch.Location = New System.Drawing.Point(981, 40)
        Me.LabelCusBranch.Name = "LabelCusBranch"
        Me.LabelCusBranch.Size = New System.Drawing.Size(46, 15)
        Me.LabelCusBranch.TabIndex = 26
        Me.LabelCusBranch.Text = "Branch"
        Me.LabelCusBranch.Visible = False
        '
        'TextBoxCusBranch
        '
        Me.TextBoxCusBranch.BackColor = System.Drawing.Color.White
        Me.TextBoxCusBranch.Location = New System.Drawing.Point(1044, 38)
        Me.TextBoxCusBranch.Name = "TextBoxCusBranch"
        Me.TextBoxCusBranch.Size = New System.Drawing.Size(194, 20)
        Me.TextBoxCusBranch.TabIndex = 27
        Me.TextBoxCusBranch.Visible = False
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(909, 17)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(12, 15)
        Me.LabelCustError.TabIndex = 24
        Me.LabelCustError.Text = "*"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(929, 13)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(287, 21)
        Me.TextBoxCustomer.TabIndex = 25
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(856, 17)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 23
        Me.LabelCustomerName.Text = "Ledger"
        '
        'cbNegativeStock
        '
        Me.cbNegativeStock.AutoSize = True
        Me.cbNegativeStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNegativeStock.Location = New System.Drawing.Point(859, 42)
        Me.cbNegativeStock.Name = "cbNegativeStock"
        Me.cbNegativeStock.Size = New System.Drawing.Size(107, 19)
        Me.cbNegativeStock.TabIndex = 22
        Me.cbNegativeStock.Text = "Negative Stock"
        Me.cbNegativeStock.UseVisualStyleBackColor = True
        '
        'lblBranchName
        '
        Me.lblBranchName.AutoSize = True
        Me.lblBranchName.Enabled = False
        Me.lblBranchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBranchName.Location = New System.Drawing.Point(553, 19)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(46, 15)
        Me.lblBranchName.TabIndex = 0
        Me.lblBranchName.Text = "Branch"
        Me.lblBranchName.Visible = False
        '
        'txtBranchName
        '
        Me.txtBranchName.BackColor = System.Drawing.SystemColors.Info
        Me.txtBranchName.Enabled = False
        Me.txtBranchName.Location = New System.Drawing.Point(613, 14)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(237, 20)
        Me.txtBranchName.TabIndex = 4
        Me.txtBranchName.Visible = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabLedgerDtls)
        Me.TabControl.Controls.Add(Me.TabStockDtls)
        Me.TabControl.Controls.Add(Me.tabFastMoving)
        Me.TabControl.Controls.Add(Me.TabBillWiseItemDtls)
        Me.TabControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl.Location = New System.Drawing.Point(3, 109)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1245, 401)
        Me.TabControl.TabIndex = 21
        '
        'TabLedgerDtls
        '
        Me.TabLedgerDtls.BackColor = System.Drawing.Color.White
        Me.TabLedgerDtls.Controls.Add(Me.PnlLedgerItemsDtls)
        Me.TabLedgerDtls.Location = New System.Drawing.Point(4, 24)
        Me.TabLedgerDtls.Name = "TabLedgerDtls"
        Me.TabLedgerDtls.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLedgerDtls.Size = New System.Drawing.Size(1237, 373)
        Me.TabLedgerDtls.TabIndex = 0
        Me.TabLedgerDtls.Text = "Ledger Details"
        '
        'PnlLedgerItemsDtls
        '
        Me.PnlLedgerItemsDtls.Controls.Add(Me.GridLedgerIW)
        Me.PnlLedgerItemsDtls.Location = New System.Drawing.Point(2, 2)
        Me.PnlLedgerItemsDtls.Name = "PnlLedgerItemsDtls"
        Me.PnlLedgerItemsDtls.Size = New System.Drawing.Size(1224, 367)
        Me.PnlLedgerItemsDtls.TabIndex = 20
        '
        'TabStockDtls
        '
        Me.TabStockDtls.BackColor = System.Drawing.Color.White
        Me.TabStockDtls.Controls.Add(Me.PnlSStockDtls)
        Me.TabStockDtls.Location = New System.Drawing.Point(4, 24)
        Me.TabStockDtls.Name = "TabStockDtls"
        Me.TabStockDtls.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStockDtls.Size = New System.Drawing.Size(1237, 373)
        Me.TabStockDtls.TabIndex = 1
        Me.TabStockDtls.Text = "Stock Details"
        '
        'PnlSStockDtls
        '
        Me.PnlSStockDtls.Controls.Add(Me.GridStockDtls)
        Me.PnlSStockDtls.Location = New System.Drawing.Point(2, 2)
        Me.PnlSStockDtls.Name = "PnlSStockDtls"
        Me.PnlSStockDtls.Size = New System.Drawing.Size(1222, 366)
        Me.PnlSStockDtls.TabIndex = 0
        '
        'tabFastMoving
        '
        Me.tabFastMoving.BackColor = System.Drawing.Color.White
        Me.tabFastMoving.Controls.Add(Me.Panel1)
        Me.tabFastMoving.Location = New System.Drawing.Point(4, 24)
        Me.tabFastMoving.Name = "tabFastMoving"
        Me.tabFastMoving.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFastMoving.Size = New System.Drawing.Size(1237, 373)
        Me.tabFastMoving.TabIndex = 2
        Me.tabFastMoving.Text = "Fast Moving Items"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GridFastMoving)
        Me.Panel1.Location = New System.Drawing.Point(0, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1224, 366)
        Me.Panel1.TabIndex = 0
        '
        'TabBillWiseItemDtls
        '
        Me.TabBillWiseItemDtls.Controls.Add(Me.GrdItemWiseCusDtls)
        Me.TabBillWiseItemDtls.Location = New System.Drawing.Point(4, 24)
        Me.TabBillWiseItemDtls.Name = "TabBillWiseItemDtls"
        Me.TabBillWiseItemDtls.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBillWiseItemDtls.Size = New System.Drawing.Size(1237, 373)
        Me.TabBillWiseItemDtls.TabIndex = 3
        Me.TabBillWiseItemDtls.Text = "Bill Wise Item Details"
        Me.TabBillWiseItemDtls.UseVisualStyleBackColor = True
        '
        'LabelItemName
        '
        Me.LabelItemName.AutoSize = True
        Me.LabelItemName.BackColor = System.Drawing.Color.Transparent
        Me.LabelItemName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItemName.ForeColor = System.Drawing.Color.Red
        Me.LabelItemName.Location = New System.Drawing.Point(69, 38)
        Me.LabelItemName.Name = "LabelItemName"
        Me.LabelItemName.Size = New System.Drawing.Size(15, 13)
        Me.LabelItemName.TabIndex = 0
        Me.LabelItemName.Text = "*"
        Me.LabelItemName.Visible = False
        '
        'TextBoxCategory
        '
        Me.TextBoxCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCategory.Location = New System.Drawing.Point(613, 43)
        Me.TextBoxCategory.MaxLength = 10
        Me.TextBoxCategory.Name = "TextBoxCategory"
        Me.TextBoxCategory.Size = New System.Drawing.Size(237, 21)
        Me.TextBoxCategory.TabIndex = 2
        '
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.BackColor = System.Drawing.Color.Transparent
        Me.LabelCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCategory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCategory.Location = New System.Drawing.Point(553, 46)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(55, 15)
        Me.LabelCategory.TabIndex = 0
        Me.LabelCategory.Text = "Category"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(85, 13)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(433, 21)
        Me.TextBoxCompany.TabIndex = 1
        '
        'lablecompany
        '
        Me.lablecompany.AutoSize = True
        Me.lablecompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lablecompany.Location = New System.Drawing.Point(3, 16)
        Me.lablecompany.Name = "lablecompany"
        Me.lablecompany.Size = New System.Drawing.Size(59, 15)
        Me.lablecompany.TabIndex = 0
        Me.lablecompany.Text = "Company"
        '
        'LabelNameError
        '
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(70, 65)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(15, 13)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        Me.LabelNameError.Visible = False
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(843, 63)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 29)
        Me.ButtonCancel.TabIndex = 65
        Me.ButtonCancel.Text = "Clear"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'GroupBoxDateSelection
        '
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelTo)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerToDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerFromDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDate)
        Me.GroupBoxDateSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(4, 63)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(649, 44)
        Me.GroupBoxDateSelection.TabIndex = 5
        Me.GroupBoxDateSelection.TabStop = False
        Me.GroupBoxDateSelection.Text = "Date Selection"
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(6, 21)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 0
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(80, 16)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(237, 23)
        Me.ComboBoxDateType.TabIndex = 6
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(486, 20)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To Date"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(551, 16)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(91, 21)
        Me.DateTimePickerToDate.TabIndex = 8
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(388, 16)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(91, 21)
        Me.DateTimePickerFromDate.TabIndex = 7
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(321, 20)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'TextBoxItem
        '
        Me.TextBoxItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxItem.Location = New System.Drawing.Point(85, 40)
        Me.TextBoxItem.Name = "TextBoxItem"
        Me.TextBoxItem.Size = New System.Drawing.Size(433, 21)
        Me.TextBoxItem.TabIndex = 3
        '
        'LabelItem
        '
        Me.LabelItem.AutoSize = True
        Me.LabelItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem.Location = New System.Drawing.Point(3, 43)
        Me.LabelItem.Name = "LabelItem"
        Me.LabelItem.Size = New System.Drawing.Size(68, 15)
        Me.LabelItem.TabIndex = 0
        Me.LabelItem.Text = "Item Name"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(924, 63)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 29)
        Me.ButtonShowReport.TabIndex = 10
        Me.ButtonShowReport.Text = "Excel"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'ButtonLoad
        '
        Me.ButtonLoad.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoad.Location = New System.Drawing.Point(762, 64)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(75, 29)
        Me.ButtonLoad.TabIndex = 9
        Me.ButtonLoad.Text = "Load"
        Me.ButtonLoad.UseVisualStyleBackColor = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 544)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1253, 30)
        Me.panelFooter.TabIndex = 3
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.Button3)
        Me.PanelHeader.Controls.Add(Me.Button2)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(-2, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1255, 32)
        Me.PanelHeader.TabIndex = 5
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(1217, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 22
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(1189, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 21
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1249, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Item Wise Ledger Report"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        '
        'GridLedgerIW
        '
        Me.GridLedgerIW.DataSource = Nothing
        Me.GridLedgerIW.Location = New System.Drawing.Point(1, 2)
        Me.GridLedgerIW.Name = "GridLedgerIW"
        Me.GridLedgerIW.OcxState = CType(resources.GetObject("GridLedgerIW.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridLedgerIW.Size = New System.Drawing.Size(1220, 361)
        Me.GridLedgerIW.TabIndex = 0
        '
        'GridStockDtls
        '
        Me.GridStockDtls.DataSource = Nothing
        Me.GridStockDtls.Location = New System.Drawing.Point(3, 2)
        Me.GridStockDtls.Name = "GridStockDtls"
        Me.GridStockDtls.OcxState = CType(resources.GetObject("GridStockDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridStockDtls.Size = New System.Drawing.Size(1216, 359)
        Me.GridStockDtls.TabIndex = 0
        '
        'GridFastMoving
        '
        Me.GridFastMoving.DataSource = Nothing
        Me.GridFastMoving.Location = New System.Drawing.Point(3, 3)
        Me.GridFastMoving.Name = "GridFastMoving"
        Me.GridFastMoving.OcxState = CType(resources.GetObject("GridFastMoving.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridFastMoving.Size = New System.Drawing.Size(1216, 359)
        Me.GridFastMoving.TabIndex = 0
        '
        'GrdItemWiseCusDtls
        '
        Me.GrdItemWiseCusDtls.DataSource = Nothing
        Me.GrdItemWiseCusDtls.Location = New System.Drawing.Point(4, 6)
        Me.GrdItemWiseCusDtls.Name = "GrdItemWiseCusDtls"
        Me.GrdItemWiseCusDtls.OcxState = CType(resources.GetObject("GrdItemWiseCusDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdItemWiseCusDtls.Size = New System.Drawing.Size(1210, 367)
        Me.GrdItemWiseCusDtls.TabIndex = 0
        '
        'FormItemDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1254, 574)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormItemDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Details"
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabLedgerDtls.ResumeLayout(False)
        Me.PnlLedgerItemsDtls.ResumeLayout(False)
        Me.TabStockDtls.ResumeLayout(False)
        Me.PnlSStockDtls.ResumeLayout(False)
        Me.tabFastMoving.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabBillWiseItemDtls.ResumeLayout(False)
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        CType(Me.GridLedgerIW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridStockDtls, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridFastMoving, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdItemWiseCusDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
