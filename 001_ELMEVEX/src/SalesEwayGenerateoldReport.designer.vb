Namespace ELMEVEX
Partial Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalesEwayGenerateoldReport))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.CmbInvoiceStatus = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CMBDCStatus = New System.Windows.Forms.ComboBox()
        Me.BtnExportExcel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxItem = New System.Windows.Forms.TextBox()
        Me.TextBoxCategory = New System.Windows.Forms.TextBox()
        Me.LabelItem = New System.Windows.Forms.Label()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.CheckEwb = New System.Windows.Forms.CheckBox()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.cmbEwaybilltype = New System.Windows.Forms.ComboBox()
        Me.ChkBoxCancel = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBoxInvoiceType = New System.Windows.Forms.ComboBox()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.TextboxBillNo = New System.Windows.Forms.TextBox()
        Me.LabelBillNo = New System.Windows.Forms.Label()
        Me.CheckIrn = New System.Windows.Forms.CheckBox()
        Me.Chkboxdate = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ChkboxEinvoice = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonEwayPrint = New System.Windows.Forms.Button()
        Me.ButtonInvoiceCancel = New System.Windows.Forms.Button()
        Me.AxfpSpread4 = New AxFPSpreadADO.AxfpSpread()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PanelInvoiceStatus = New System.Windows.Forms.Panel()
        Me.TxtInvCutPO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.AxfpSpread5 = New AxFPSpreadADO.AxfpSpread()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PnlItemDetail = New System.Windows.Forms.Panel()
        Me.TxtDCCutPO = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.AxfpSpread3 = New AxFPSpreadADO.AxfpSpread()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkboxselectall = New System.Windows.Forms.CheckBox()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxCustomerPORef = New System.Windows.Forms.TextBox()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.AxfpSpread2 = New AxFPSpreadADO.AxfpSpread()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.AxfpSpread1 = New AxFPSpreadADO.AxfpSpread()
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.AxfpSpread4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInvoiceStatus.SuspendLayout()
        CType(Me.AxfpSpread5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlItemDetail.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.CmbInvoiceStatus)
        Me.panelFooter.Controls.Add(Me.Label5)
        Me.panelFooter.Controls.Add(Me.Label6)
        Me.panelFooter.Controls.Add(Me.CMBDCStatus)
        Me.panelFooter.Controls.Add(Me.BtnExportExcel)
        Me.panelFooter.Controls.Add(Me.Label4)
        Me.panelFooter.Controls.Add(Me.TextBoxItem)
        Me.panelFooter.Controls.Add(Me.TextBoxCategory)
        Me.panelFooter.Controls.Add(Me.LabelItem)
        Me.panelFooter.Controls.Add(Me.LabelCategory)
        Me.panelFooter.Location = New System.Drawing.Point(0, 483)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1299, 39)
        Me.panelFooter.TabIndex = 1
        '
        'CmbInvoiceStatus
        '
        Me.CmbInvoiceStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbInvoiceStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbInvoiceStatus.FormattingEnabled = True
        Me.CmbInvoiceStatus.Items.AddRange(New Object() {"--Select--", "Pending", "Progress", "Completed"})
        Me.CmbInvoiceStatus.Location = New System.Drawing.Point(855, 1)
        Me.CmbInvoiceStatus.Name = "CmbInvoiceStatus"
        Me.CmbInvoiceStatus.Size = New System.Drawing.Size(92, 23)
        Me.CmbInvoiceStatus.TabIndex = 30
        Me.CmbInvoiceStatus.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(759, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, ColCancelBy)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Invoice Status"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(497, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(352, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Double Click On DC or Invoice to View the Details"
        Me.Label6.Visible = False
        '
        'CMBDCStatus
        '
        Me.CMBDCStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMBDCStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMBDCStatus.FormattingEnabled = True
        Me.CMBDCStatus.Items.AddRange(New Object() {"--Select--", "Pending", "Progress", "Completed"})
        Me.CMBDCStatus.Location = New System.Drawing.Point(672, 1)
        Me.CMBDCStatus.Name = "CMBDCStatus"
        Me.CMBDCStatus.Size = New System.Drawing.Size(84, 23)
        Me.CMBDCStatus.TabIndex = 28
        Me.CMBDCStatus.Visible = False
        '
        'BtnExportExcel
        '
        Me.BtnExportExcel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtnExportExcel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExportExcel.Location = New System.Drawing.Point(950, 3)
        Me.BtnExportExcel.Name = "BtnExportExcel"
        Me.BtnExportExcel.Size = New System.Drawing.Size(COLSGST, 23)
        Me.BtnExportExcel.TabIndex = 27
        Me.BtnExportExcel.Text = "Export Excel"
        Me.BtnExportExcel.UseVisualStyleBackColor = False
        Me.BtnExportExcel.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(605, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, ColCancelBy)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "DC Status"
        Me.Label4.Visible = False
        '
        'TextBoxItem
        '
        Me.TextBoxItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxItem.Location = New System.Drawing.Point(481, 7)
        Me.TextBoxItem.Name = "TextBoxItem"
        Me.TextBoxItem.Size = New System.Drawing.Size(COLSGST, 25)
        Me.TextBoxItem.TabIndex = 4
        Me.TextBoxItem.Visible = False
        '
        'TextBoxCategory
        '
        Me.TextBoxCategory.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCategory.Location = New System.Drawing.Point(74, 4)
        Me.TextBoxCategory.MaxLength = COLSGST
        Me.TextBoxCategory.Name = "TextBoxCategory"
        Me.TextBoxCategory.Size = New System.Drawing.Size(319, 25)
        Me.TextBoxCategory.TabIndex = 3
        Me.TextBoxCategory.Visible = False
        '
        'LabelItem
        '
        Me.LabelItem.AutoSize = True
        Me.LabelItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelItem.Location = New System.Drawing.Point(399, 7)
        Me.LabelItem.Name = "LabelItem"
        Me.LabelItem.Size = New System.Drawing.Size(76, ColCancelBy)
        Me.LabelItem.TabIndex = 23
        Me.LabelItem.Text = "Item Name"
        Me.LabelItem.Visible = False
        '
        'LabelCategory
        '
        Me.LabelCategory.AutoSize = True
        Me.LabelCategory.BackColor = System.Drawing.Color.Transparent
        Me.LabelCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCategory.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCategory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCategory.Location = New System.Drawing.Point(7, 3)
        Me.LabelCategory.Name = "LabelCategory"
        Me.LabelCategory.Size = New System.Drawing.Size(64, ColCancelBy)
        Me.LabelCategory.TabIndex = 25
        Me.LabelCategory.Text = "Category"
        Me.LabelCategory.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(641, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(142, 25)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "E-Way Bill  Generate"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.UseVisualStyleBackColor = False
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.CheckEwb)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1299, 34)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(69, 2)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1192, 32)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "E-Way Bill Generate"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckEwb
        '
        Me.CheckEwb.AutoSize = True
        Me.CheckEwb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckEwb.Location = New System.Drawing.Point(1083, 5)
        Me.CheckEwb.Name = "CheckEwb"
        Me.CheckEwb.Size = New System.Drawing.Size(34, 21)
        Me.CheckEwb.TabIndex = 27
        Me.CheckEwb.Text = "E"
        Me.CheckEwb.UseVisualStyleBackColor = True
        Me.CheckEwb.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.cmbEwaybilltype)
        Me.PanelBody.Controls.Add(Me.ChkBoxCancel)
        Me.PanelBody.Controls.Add(Me.Label11)
        Me.PanelBody.Controls.Add(Me.ComboBoxInvoiceType)
        Me.PanelBody.Controls.Add(Me.btnExcel)
        Me.PanelBody.Controls.Add(Me.TextboxBillNo)
        Me.PanelBody.Controls.Add(Me.LabelBillNo)
        Me.PanelBody.Controls.Add(Me.CheckIrn)
        Me.PanelBody.Controls.Add(Me.Chkboxdate)
        Me.PanelBody.Controls.Add(Me.Button4)
        Me.PanelBody.Controls.Add(Me.ChkboxEinvoice)
        Me.PanelBody.Controls.Add(Me.Panel1)
        Me.PanelBody.Controls.Add(Me.DateTimePickerToDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFromDate)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomerPORef)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Location = New System.Drawing.Point(0, 34)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1298, 451)
        Me.PanelBody.TabIndex = 2
        '
        'cmbEwaybilltype
        '
        Me.cmbEwaybilltype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEwaybilltype.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEwaybilltype.FormattingEnabled = True
        Me.cmbEwaybilltype.Items.AddRange(New Object() {"All", "Direct", "WithIRN"})
        Me.cmbEwaybilltype.Location = New System.Drawing.Point(899, 7)
        Me.cmbEwaybilltype.Name = "cmbEwaybilltype"
        Me.cmbEwaybilltype.Size = New System.Drawing.Size(121, 21)
        Me.cmbEwaybilltype.TabIndex = 54
        '
        'ChkBoxCancel
        '
        Me.ChkBoxCancel.AutoSize = True
        Me.ChkBoxCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ChkBoxCancel.Location = New System.Drawing.Point(1127, 8)
        Me.ChkBoxCancel.Name = "ChkBoxCancel"
        Me.ChkBoxCancel.Size = New System.Drawing.Size(86, 21)
        Me.ChkBoxCancel.TabIndex = 53
        Me.ChkBoxCancel.Text = "Cancelled"
        Me.ChkBoxCancel.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(433, COLSGST)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, ColCancelBy)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Type"
        Me.Label11.Visible = False
        '
        'ComboBoxInvoiceType
        '
        Me.ComboBoxInvoiceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInvoiceType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxInvoiceType.FormattingEnabled = True
        Me.ComboBoxInvoiceType.Items.AddRange(New Object() {"All", "Delivery Chellan", "Sales Invoice"})
        Me.ComboBoxInvoiceType.Location = New System.Drawing.Point(473, 8)
        Me.ComboBoxInvoiceType.Name = "ComboBoxInvoiceType"
        Me.ComboBoxInvoiceType.Size = New System.Drawing.Size(147, 23)
        Me.ComboBoxInvoiceType.TabIndex = 51
        Me.ComboBoxInvoiceType.Visible = False
        '
        'btnExcel
        '
        Me.btnExcel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnExcel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Location = New System.Drawing.Point(1035, 42)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(63, 25)
        Me.btnExcel.TabIndex = 39
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.UseVisualStyleBackColor = False
        '
        'TextboxBillNo
        '
        Me.TextboxBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxBillNo.Location = New System.Drawing.Point(706, 8)
        Me.TextboxBillNo.MaxLength = 50
        Me.TextboxBillNo.Name = "TextboxBillNo"
        Me.TextboxBillNo.Size = New System.Drawing.Size(62, 21)
        Me.TextboxBillNo.TabIndex = 38
        '
        'LabelBillNo
        '
        Me.LabelBillNo.AutoSize = True
        Me.LabelBillNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelBillNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelBillNo.ForeColor = System.Drawing.Color.Black
        Me.LabelBillNo.Location = New System.Drawing.Point(630, COLSGST)
        Me.LabelBillNo.Name = "LabelBillNo"
        Me.LabelBillNo.Size = New System.Drawing.Size(74, ColCancelBy)
        Me.LabelBillNo.TabIndex = 37
        Me.LabelBillNo.Text = "Invoice No"
        '
        'CheckIrn
        '
        Me.CheckIrn.AutoSize = True
        Me.CheckIrn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.CheckIrn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckIrn.Location = New System.Drawing.Point(776, 9)
        Me.CheckIrn.Name = "CheckIrn"
        Me.CheckIrn.Size = New System.Drawing.Size(120, 21)
        Me.CheckIrn.TabIndex = 29
        Me.CheckIrn.Text = "Irn With E-Way"
        Me.CheckIrn.UseVisualStyleBackColor = True
        '
        'Chkboxdate
        '
        Me.Chkboxdate.AutoSize = True
        Me.Chkboxdate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chkboxdate.Location = New System.Drawing.Point(7, COLSGST)
        Me.Chkboxdate.Name = "Chkboxdate"
        Me.Chkboxdate.Size = New System.Drawing.Size(56, 21)
        Me.Chkboxdate.TabIndex = 36
        Me.Chkboxdate.Text = "Date"
        Me.Chkboxdate.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(906, 42)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(63, 25)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "Load"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ChkboxEinvoice
        '
        Me.ChkboxEinvoice.AutoSize = True
        Me.ChkboxEinvoice.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ChkboxEinvoice.Location = New System.Drawing.Point(1031, 8)
        Me.ChkboxEinvoice.Name = "ChkboxEinvoice"
        Me.ChkboxEinvoice.Size = New System.Drawing.Size(90, 21)
        Me.ChkboxEinvoice.TabIndex = 28
        Me.ChkboxEinvoice.Text = "Generated"
        Me.ChkboxEinvoice.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ButtonEwayPrint)
        Me.Panel1.Controls.Add(Me.ButtonInvoiceCancel)
        Me.Panel1.Controls.Add(Me.AxfpSpread4)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.PanelInvoiceStatus)
        Me.Panel1.Controls.Add(Me.PnlItemDetail)
        Me.Panel1.Controls.Add(Me.chkboxselectall)
        Me.Panel1.Controls.Add(Me.ButtonCancel)
        Me.Panel1.Controls.Add(Me.ButtonExit)
        Me.Panel1.Location = New System.Drawing.Point(-1, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1295, 407)
        Me.Panel1.TabIndex = 26
        '
        'ButtonEwayPrint
        '
        Me.ButtonEwayPrint.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonEwayPrint.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEwayPrint.Location = New System.Drawing.Point(1099, 1)
        Me.ButtonEwayPrint.Name = "ButtonEwayPrint"
        Me.ButtonEwayPrint.Size = New System.Drawing.Size(63, 25)
        Me.ButtonEwayPrint.TabIndex = 51
        Me.ButtonEwayPrint.Text = "Print"
        Me.ButtonEwayPrint.UseVisualStyleBackColor = False
        '
        'ButtonInvoiceCancel
        '
        Me.ButtonInvoiceCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonInvoiceCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonInvoiceCancel.Location = New System.Drawing.Point(784, 1)
        Me.ButtonInvoiceCancel.Name = "ButtonInvoiceCancel"
        Me.ButtonInvoiceCancel.Size = New System.Drawing.Size(122, 25)
        Me.ButtonInvoiceCancel.TabIndex = 50
        Me.ButtonInvoiceCancel.Text = "E-Way BillCancel"
        Me.ButtonInvoiceCancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonInvoiceCancel.UseVisualStyleBackColor = False
        '
        'AxfpSpread4
        '
        Me.AxfpSpread4.DataSource = Nothing
        Me.AxfpSpread4.Location = New System.Drawing.Point(3, 31)
        Me.AxfpSpread4.Name = "AxfpSpread4"
        Me.AxfpSpread4.OcxState = CType(resources.GetObject("AxfpSpread4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread4.Size = New System.Drawing.Size(1291, 374)
        Me.AxfpSpread4.TabIndex = 47
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(454, 365)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(192, 25)
        Me.Button3.TabIndex = COLIGST
        Me.Button3.Text = "Get AuthToken "
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PanelInvoiceStatus
        '
        Me.PanelInvoiceStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelInvoiceStatus.Controls.Add(Me.TxtInvCutPO)
        Me.PanelInvoiceStatus.Controls.Add(Me.Label10)
        Me.PanelInvoiceStatus.Controls.Add(Me.Label7)
        Me.PanelInvoiceStatus.Controls.Add(Me.AxfpSpread5)
        Me.PanelInvoiceStatus.Controls.Add(Me.Button2)
        Me.PanelInvoiceStatus.Controls.Add(Me.Label3)
        Me.PanelInvoiceStatus.Controls.Add(Me.PictureBox2)
        Me.PanelInvoiceStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelInvoiceStatus.Location = New System.Drawing.Point(136, 72)
        Me.PanelInvoiceStatus.Name = "PanelInvoiceStatus"
        Me.PanelInvoiceStatus.Size = New System.Drawing.Size(594, 230)
        Me.PanelInvoiceStatus.TabIndex = 48
        Me.PanelInvoiceStatus.Visible = False
        '
        'TxtInvCutPO
        '
        Me.TxtInvCutPO.BackColor = System.Drawing.SystemColors.Info
        Me.TxtInvCutPO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInvCutPO.Location = New System.Drawing.Point(102, 4)
        Me.TxtInvCutPO.Name = "TxtInvCutPO"
        Me.TxtInvCutPO.ReadOnly = True
        Me.TxtInvCutPO.Size = New System.Drawing.Size(170, 25)
        Me.TxtInvCutPO.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, ColCancelBy)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Customer PO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(350, 210)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(229, COLSEL)
        Me.Label7.TabIndex = COLSEL
        Me.Label7.Text = "Double Click on Invoice No To View Details"
        '
        'AxfpSpread5
        '
        Me.AxfpSpread5.DataSource = Nothing
        Me.AxfpSpread5.Location = New System.Drawing.Point(3, 34)
        Me.AxfpSpread5.Name = "AxfpSpread5"
        Me.AxfpSpread5.OcxState = CType(resources.GetObject("AxfpSpread5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread5.Size = New System.Drawing.Size(587, 163)
        Me.AxfpSpread5.TabIndex = COLNET
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(262, 203)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 25)
        Me.Button2.TabIndex = COLIGST
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(348, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 25)
        Me.Label3.TabIndex = COLSGST
        Me.Label3.Text = "Invoice Status"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.CloseActive
        Me.PictureBox2.Location = New System.Drawing.Point(553, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(37, ColEwayNo)
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'PnlItemDetail
        '
        Me.PnlItemDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlItemDetail.Controls.Add(Me.TxtDCCutPO)
        Me.PnlItemDetail.Controls.Add(Me.Label8)
        Me.PnlItemDetail.Controls.Add(Me.Label2)
        Me.PnlItemDetail.Controls.Add(Me.PictureBox1)
        Me.PnlItemDetail.Controls.Add(Me.Button1)
        Me.PnlItemDetail.Controls.Add(Me.AxfpSpread3)
        Me.PnlItemDetail.Controls.Add(Me.Label9)
        Me.PnlItemDetail.Location = New System.Drawing.Point(264, 69)
        Me.PnlItemDetail.Name = "PnlItemDetail"
        Me.PnlItemDetail.Size = New System.Drawing.Size(595, 236)
        Me.PnlItemDetail.TabIndex = 46
        Me.PnlItemDetail.Visible = False
        '
        'TxtDCCutPO
        '
        Me.TxtDCCutPO.BackColor = System.Drawing.SystemColors.Info
        Me.TxtDCCutPO.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDCCutPO.Location = New System.Drawing.Point(97, 5)
        Me.TxtDCCutPO.Name = "TxtDCCutPO"
        Me.TxtDCCutPO.ReadOnly = True
        Me.TxtDCCutPO.Size = New System.Drawing.Size(170, 25)
        Me.TxtDCCutPO.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(342, 213)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(207, COLSEL)
        Me.Label8.TabIndex = ColEinv
        Me.Label8.Text = "Double Click on DC No To View Details"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(333, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(215, 25)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Delivery Challan Status"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.CloseActive
        Me.PictureBox1.Location = New System.Drawing.Point(553, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(37, ColEwayNo)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(281, 206)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 25)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AxfpSpread3
        '
        Me.AxfpSpread3.DataSource = Nothing
        Me.AxfpSpread3.Location = New System.Drawing.Point(42, 39)
        Me.AxfpSpread3.Name = "AxfpSpread3"
        Me.AxfpSpread3.OcxState = CType(resources.GetObject("AxfpSpread3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread3.Size = New System.Drawing.Size(524, 164)
        Me.AxfpSpread3.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(3, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, ColCancelBy)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Customer PO"
        '
        'chkboxselectall
        '
        Me.chkboxselectall.AutoSize = True
        Me.chkboxselectall.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.chkboxselectall.Location = New System.Drawing.Point(1173, 4)
        Me.chkboxselectall.Name = "chkboxselectall"
        Me.chkboxselectall.Size = New System.Drawing.Size(67, 21)
        Me.chkboxselectall.TabIndex = 29
        Me.chkboxselectall.Text = "Select "
        Me.chkboxselectall.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(970, 1)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(63, 25)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "Clear"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(1014, 1)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(63, 25)
        Me.ButtonExit.TabIndex = 9
        Me.ButtonExit.Text = "EXIT"
        Me.ButtonExit.UseVisualStyleBackColor = False
        Me.ButtonExit.Visible = False
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(153, COLIGST)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(82, 20)
        Me.DateTimePickerToDate.TabIndex = 6
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(64, COLIGST)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickerFromDate.TabIndex = 5
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(340, 7)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.Size = New System.Drawing.Size(281, 25)
        Me.TextBoxCompany.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(234, COLIGST)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, ColCancelBy)
        Me.Label1.TabIndex = COLNET
        Me.Label1.Text = "Customer Name"
        '
        'TextBoxCustomerPORef
        '
        Me.TextBoxCustomerPORef.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomerPORef.Location = New System.Drawing.Point(442, 40)
        Me.TextBoxCustomerPORef.Name = "TextBoxCustomerPORef"
        Me.TextBoxCustomerPORef.Size = New System.Drawing.Size(249, 25)
        Me.TextBoxCustomerPORef.TabIndex = 2
        Me.TextBoxCustomerPORef.Visible = False
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCustomerName.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustomerName.Location = New System.Drawing.Point(308, 44)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(133, ColCancelBy)
        Me.LabelCustomerName.TabIndex = 5
        Me.LabelCustomerName.Text = "Customer Po Ref No"
        Me.LabelCustomerName.Visible = False
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(1001, 53)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(58, 25)
        Me.ButtonShowReport.TabIndex = 7
        Me.ButtonShowReport.Text = "OK"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'AxfpSpread2
        '
        Me.AxfpSpread2.DataSource = Nothing
        Me.AxfpSpread2.Location = New System.Drawing.Point(4, 3)
        Me.AxfpSpread2.Name = "AxfpSpread2"
        Me.AxfpSpread2.OcxState = CType(resources.GetObject("AxfpSpread2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread2.Size = New System.Drawing.Size(945, 295)
        Me.AxfpSpread2.TabIndex = 45
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(5, 6)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(943, 292)
        Me.GridDetails.TabIndex = 0
        '
        'AxfpSpread1
        '
        Me.AxfpSpread1.DataSource = Nothing
        Me.AxfpSpread1.Location = New System.Drawing.Point(7, 92)
        Me.AxfpSpread1.Name = "AxfpSpread1"
        Me.AxfpSpread1.OcxState = CType(resources.GetObject("AxfpSpread1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread1.Size = New System.Drawing.Size(961, 290)
        Me.AxfpSpread1.TabIndex = ColCancelBy
        '
        'SalesEwayGenerateoldReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1284, 522)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "SalesEwayGenerateoldReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Order Tracking"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.AxfpSpread4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInvoiceStatus.ResumeLayout(False)
        Me.PanelInvoiceStatus.PerformLayout()
        CType(Me.AxfpSpread5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlItemDetail.ResumeLayout(False)
        Me.PnlItemDetail.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
