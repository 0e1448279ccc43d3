Namespace ELMEVEX
Partial Class BalanceSheetReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BalanceSheetReport))
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.TxtLiaAmt = New System.Windows.Forms.TextBox()
        Me.txtAssetAmt = New System.Windows.Forms.TextBox()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.label8 = New System.Windows.Forms.Label()
        Me.GroupBoxHeader = New System.Windows.Forms.GroupBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnExcel = New System.Windows.Forms.Button()
        Me.DTPTo = New System.Windows.Forms.DateTimePicker()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.DTPFrom = New System.Windows.Forms.DateTimePicker()
        Me.BtnView = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PnlDtl = New System.Windows.Forms.Panel()
        Me.TxtCreditGroup = New System.Windows.Forms.TextBox()
        Me.TxtDebitGroup = New System.Windows.Forms.TextBox()
        Me.lblAccCode = New System.Windows.Forms.Label()
        Me.lblTrimLevel = New System.Windows.Forms.Label()
        Me.lblAccLevel = New System.Windows.Forms.Label()
        Me.LblCommonHdr = New System.Windows.Forms.Label()
        Me.CloseButton2 = New CloseButton.CloseButton()
        Me.GrdSub = New AxFPSpreadADO.AxfpSpread()
        Me.txtCredit = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDebit = New System.Windows.Forms.TextBox()
        Me.PnlLedgerStock = New System.Windows.Forms.Panel()
        Me.TxtOpeningCredit = New System.Windows.Forms.TextBox()
        Me.TxtOpeningDebit = New System.Windows.Forms.TextBox()
        Me.TxtClosingCredit = New System.Windows.Forms.TextBox()
        Me.TxtClosingDebit = New System.Windows.Forms.TextBox()
        Me.CloseButton3 = New CloseButton.CloseButton()
        Me.LblLedgerStockHdr = New System.Windows.Forms.Label()
        Me.GridLedgerStock = New AxFPSpreadADO.AxfpSpread()
        Me.PnlPandL = New System.Windows.Forms.Panel()
        Me.CloseButton1 = New CloseButton.CloseButton()
        Me.LblPandLHdr = New System.Windows.Forms.Label()
        Me.DataGridStock = New AxFPSpreadADO.AxfpSpread()
        Me.TimerCaption = New System.Windows.Forms.Timer(Me.components)
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxHeader.SuspendLayout()
        Me.PnlDtl.SuspendLayout()
        CType(Me.GrdSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLedgerStock.SuspendLayout()
        CType(Me.GridLedgerStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlPandL.SuspendLayout()
        CType(Me.DataGridStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1223, 44)
        Me.PanelHeader.TabIndex = 0
        Me.PanelHeader.TabStop = True
        '
        'LabelCaption
        '
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(0, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(1221, 42)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Balance Sheet"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.TxtLiaAmt)
        Me.PanelBody.Controls.Add(Me.txtAssetAmt)
        Me.PanelBody.Controls.Add(Me.PnlMain)
        Me.PanelBody.Controls.Add(Me.GroupBoxHeader)
        Me.PanelBody.Controls.Add(Me.PnlDtl)
        Me.PanelBody.Controls.Add(Me.PnlLedgerStock)
        Me.PanelBody.Controls.Add(Me.PnlPandL)
        Me.PanelBody.Location = New System.Drawing.Point(0, 43)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1227, 554)
        Me.PanelBody.TabIndex = 0
        '
        'TxtLiaAmt
        '
        Me.TxtLiaAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtLiaAmt.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.TxtLiaAmt.Location = New System.Drawing.Point(437, 496)
        Me.TxtLiaAmt.MaxLength = 50
        Me.TxtLiaAmt.Name = "TxtLiaAmt"
        Me.TxtLiaAmt.ReadOnly = True
        Me.TxtLiaAmt.Size = New System.Drawing.Size(167, 34)
        Me.TxtLiaAmt.TabIndex = 0
        Me.TxtLiaAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAssetAmt
        '
        Me.txtAssetAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.txtAssetAmt.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssetAmt.Location = New System.Drawing.Point(1004, 491)
        Me.txtAssetAmt.MaxLength = 50
        Me.txtAssetAmt.Name = "txtAssetAmt"
        Me.txtAssetAmt.ReadOnly = True
        Me.txtAssetAmt.Size = New System.Drawing.Size(169, 34)
        Me.txtAssetAmt.TabIndex = 0
        Me.txtAssetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlMain
        '
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlMain.Controls.Add(Me.GridDetails)
        Me.PnlMain.Controls.Add(Me.label8)
        Me.PnlMain.Location = New System.Drawing.Point(3, 55)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(1191, 494)
        Me.PnlMain.TabIndex = 312
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(5, 7)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1176, 411)
        Me.GridDetails.TabIndex = 6
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.BackColor = System.Drawing.Color.Transparent
        Me.label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!)
        Me.label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.label8.Location = New System.Drawing.Point(302, 443)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(120, 25)
        Me.label8.TabIndex = 0
        Me.label8.Text = "Grand Total "
        '
        'GroupBoxHeader
        '
        Me.GroupBoxHeader.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxHeader.Controls.Add(Me.txtCompany)
        Me.GroupBoxHeader.Controls.Add(Me.Label5)
        Me.GroupBoxHeader.Controls.Add(Me.BtnExcel)
        Me.GroupBoxHeader.Controls.Add(Me.DTPTo)
        Me.GroupBoxHeader.Controls.Add(Me.BtnPrint)
        Me.GroupBoxHeader.Controls.Add(Me.ButtonClear)
        Me.GroupBoxHeader.Controls.Add(Me.DTPFrom)
        Me.GroupBoxHeader.Controls.Add(Me.BtnView)
        Me.GroupBoxHeader.Controls.Add(Me.Label1)
        Me.GroupBoxHeader.Controls.Add(Me.Label2)
        Me.GroupBoxHeader.Location = New System.Drawing.Point(2, 1)
        Me.GroupBoxHeader.Name = "GroupBoxHeader"
        Me.GroupBoxHeader.Size = New System.Drawing.Size(1178, 49)
        Me.GroupBoxHeader.TabIndex = 0
        Me.GroupBoxHeader.TabStop = False
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.txtCompany.Location = New System.Drawing.Point(91, 14)
        Me.txtCompany.MaxLength = 50
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(365, 26)
        Me.txtCompany.TabIndex = 311
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(9, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 20)
        Me.Label5.TabIndex = 310
        Me.Label5.Text = "Company"
        '
        'BtnExcel
        '
        Me.BtnExcel.Enabled = False
        Me.BtnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BtnExcel.Location = New System.Drawing.Point(416, 46)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(63, 25)
        Me.BtnExcel.TabIndex = 309
        Me.BtnExcel.Text = "Print"
        Me.BtnExcel.UseVisualStyleBackColor = True
        Me.BtnExcel.Visible = False
        '
        'DTPTo
        '
        Me.DTPTo.CustomFormat = "dd/MM/yyyy"
        Me.DTPTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.DTPTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPTo.Location = New System.Drawing.Point(709, 14)
        Me.DTPTo.Name = "DTPTo"
        Me.DTPTo.Size = New System.Drawing.Size(117, 26)
        Me.DTPTo.TabIndex = 2
        '
        'BtnPrint
        '
        Me.BtnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.BtnPrint.Location = New System.Drawing.Point(1022, 14)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(73, 26)
        Me.BtnPrint.TabIndex = 5
        Me.BtnPrint.Text = "Print"
        Me.BtnPrint.UseVisualStyleBackColor = True
        Me.BtnPrint.Visible = False
        '
        'ButtonClear
        '
        Me.ButtonClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonClear.Location = New System.Drawing.Point(937, 14)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(73, 26)
        Me.ButtonClear.TabIndex = 4
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'DTPFrom
        '
        Me.DTPFrom.CustomFormat = "dd/MM/yyyy"
        Me.DTPFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.DTPFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPFrom.Location = New System.Drawing.Point(553, 14)
        Me.DTPFrom.Name = "DTPFrom"
        Me.DTPFrom.Size = New System.Drawing.Size(117, 26)
        Me.DTPFrom.TabIndex = 1
        '
        'BtnView
        '
        Me.BtnView.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.BtnView.Location = New System.Drawing.Point(851, 14)
        Me.BtnView.Name = "BtnView"
        Me.BtnView.Size = New System.Drawing.Size(73, 26)
        Me.BtnView.TabIndex = 3
        Me.BtnView.Text = "View"
        Me.BtnView.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(462, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From Date"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(676, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "To"
        '
        'PnlDtl
        '
        Me.PnlDtl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDtl.Controls.Add(Me.TxtCreditGroup)
        Me.PnlDtl.Controls.Add(Me.TxtDebitGroup)
        Me.PnlDtl.Controls.Add(Me.lblAccCode)
        Me.PnlDtl.Controls.Add(Me.lblTrimLevel)
        Me.PnlDtl.Controls.Add(Me.lblAccLevel)
        Me.PnlDtl.Controls.Add(Me.LblCommonHdr)
        Me.PnlDtl.Controls.Add(Me.CloseButton2)
        Me.PnlDtl.Controls.Add(Me.GrdSub)
        Me.PnlDtl.Controls.Add(Me.txtCredit)
        Me.PnlDtl.Controls.Add(Me.Label4)
        Me.PnlDtl.Controls.Add(Me.txtDebit)
        Me.PnlDtl.Location = New System.Drawing.Point(36, 56)
        Me.PnlDtl.Name = "PnlDtl"
        Me.PnlDtl.Size = New System.Drawing.Size(1098, 480)
        Me.PnlDtl.TabIndex = 287
        Me.PnlDtl.Visible = False
        '
        'TxtCreditGroup
        '
        Me.TxtCreditGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCreditGroup.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtCreditGroup.Location = New System.Drawing.Point(892, 446)
        Me.TxtCreditGroup.Name = "TxtCreditGroup"
        Me.TxtCreditGroup.ReadOnly = True
        Me.TxtCreditGroup.Size = New System.Drawing.Size(168, 25)
        Me.TxtCreditGroup.TabIndex = 2
        Me.TxtCreditGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDebitGroup
        '
        Me.TxtDebitGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TxtDebitGroup.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtDebitGroup.Location = New System.Drawing.Point(665, 446)
        Me.TxtDebitGroup.Name = "TxtDebitGroup"
        Me.TxtDebitGroup.ReadOnly = True
        Me.TxtDebitGroup.Size = New System.Drawing.Size(182, 25)
        Me.TxtDebitGroup.TabIndex = 1
        Me.TxtDebitGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAccCode
        '
        Me.lblAccCode.AutoSize = True
        Me.lblAccCode.BackColor = System.Drawing.Color.Transparent
        Me.lblAccCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccCode.ForeColor = System.Drawing.Color.Black
        Me.lblAccCode.Location = New System.Drawing.Point(236, 521)
        Me.lblAccCode.Name = "lblAccCode"
        Me.lblAccCode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccCode.Size = New System.Drawing.Size(66, 15)
        Me.lblAccCode.TabIndex = 0
        Me.lblAccCode.Text = "Acc Code"
        Me.lblAccCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAccCode.Visible = False
        '
        'lblTrimLevel
        '
        Me.lblTrimLevel.AutoSize = True
        Me.lblTrimLevel.BackColor = System.Drawing.Color.Transparent
        Me.lblTrimLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTrimLevel.ForeColor = System.Drawing.Color.Black
        Me.lblTrimLevel.Location = New System.Drawing.Point(130, 520)
        Me.lblTrimLevel.Name = "lblTrimLevel"
        Me.lblTrimLevel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTrimLevel.Size = New System.Drawing.Size(74, 15)
        Me.lblTrimLevel.TabIndex = 0
        Me.lblTrimLevel.Text = "Trim Level"
        Me.lblTrimLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTrimLevel.Visible = False
        '
        'lblAccLevel
        '
        Me.lblAccLevel.AutoSize = True
        Me.lblAccLevel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccLevel.ForeColor = System.Drawing.Color.Black
        Me.lblAccLevel.Location = New System.Drawing.Point(26, 520)
        Me.lblAccLevel.Name = "lblAccLevel"
        Me.lblAccLevel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAccLevel.Size = New System.Drawing.Size(67, 15)
        Me.lblAccLevel.TabIndex = 0
        Me.lblAccLevel.Text = "Acc Level"
        Me.lblAccLevel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAccLevel.Visible = False
        '
        'LblCommonHdr
        '
        Me.LblCommonHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.LblCommonHdr.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblCommonHdr.ForeColor = System.Drawing.Color.White
        Me.LblCommonHdr.Location = New System.Drawing.Point(27, 3)
        Me.LblCommonHdr.Name = "LblCommonHdr"
        Me.LblCommonHdr.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.LblCommonHdr.Size = New System.Drawing.Size(1037, 26)
        Me.LblCommonHdr.TabIndex = 0
        Me.LblCommonHdr.Text = "Sales Accounts"
        Me.LblCommonHdr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CloseButton2
        '
        Me.CloseButton2.BackColor = System.Drawing.Color.Red
        Me.CloseButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton2.Location = New System.Drawing.Point(1070, 1)
        Me.CloseButton2.Name = "CloseButton2"
        Me.CloseButton2.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton2.TabIndex = 0
        Me.CloseButton2.TabStop = False
        '
        'GrdSub
        '
        Me.GrdSub.DataSource = Nothing
        Me.GrdSub.Location = New System.Drawing.Point(26, 32)
        Me.GrdSub.Name = "GrdSub"
        Me.GrdSub.OcxState = CType(resources.GetObject("GrdSub.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdSub.Size = New System.Drawing.Size(1038, 396)
        Me.GrdSub.TabIndex = 0
        '
        'txtCredit
        '
        Me.txtCredit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtCredit.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtCredit.Location = New System.Drawing.Point(848, 504)
        Me.txtCredit.MaxLength = 50
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.ReadOnly = True
        Me.txtCredit.Size = New System.Drawing.Size(202, 34)
        Me.txtCredit.TabIndex = 0
        Me.txtCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(515, 507)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Grand Total "
        '
        'txtDebit
        '
        Me.txtDebit.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.txtDebit.Font = New System.Drawing.Font("Segoe UI", 15.0!)
        Me.txtDebit.Location = New System.Drawing.Point(648, 504)
        Me.txtDebit.MaxLength = 50
        Me.txtDebit.Name = "txtDebit"
        Me.txtDebit.ReadOnly = True
        Me.txtDebit.Size = New System.Drawing.Size(199, 34)
        Me.txtDebit.TabIndex = 0
        Me.txtDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PnlLedgerStock
        '
        Me.PnlLedgerStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlLedgerStock.Controls.Add(Me.TxtOpeningCredit)
        Me.PnlLedgerStock.Controls.Add(Me.TxtOpeningDebit)
        Me.PnlLedgerStock.Controls.Add(Me.TxtClosingCredit)
        Me.PnlLedgerStock.Controls.Add(Me.TxtClosingDebit)
        Me.PnlLedgerStock.Controls.Add(Me.CloseButton3)
        Me.PnlLedgerStock.Controls.Add(Me.LblLedgerStockHdr)
        Me.PnlLedgerStock.Controls.Add(Me.GridLedgerStock)
        Me.PnlLedgerStock.Location = New System.Drawing.Point(23, 46)
        Me.PnlLedgerStock.Name = "PnlLedgerStock"
        Me.PnlLedgerStock.Size = New System.Drawing.Size(1066, 482)
        Me.PnlLedgerStock.TabIndex = 3
        Me.PnlLedgerStock.Visible = False
        '
        'TxtOpeningCredit
        '
        Me.TxtOpeningCredit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtOpeningCredit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtOpeningCredit.Location = New System.Drawing.Point(620, 446)
        Me.TxtOpeningCredit.Name = "TxtOpeningCredit"
        Me.TxtOpeningCredit.ReadOnly = True
        Me.TxtOpeningCredit.Size = New System.Drawing.Size(127, 25)
        Me.TxtOpeningCredit.TabIndex = 8
        Me.TxtOpeningCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtOpeningDebit
        '
        Me.TxtOpeningDebit.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TxtOpeningDebit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtOpeningDebit.Location = New System.Drawing.Point(473, 446)
        Me.TxtOpeningDebit.Name = "TxtOpeningDebit"
        Me.TxtOpeningDebit.ReadOnly = True
        Me.TxtOpeningDebit.Size = New System.Drawing.Size(127, 25)
        Me.TxtOpeningDebit.TabIndex = 7
        Me.TxtOpeningDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtClosingCredit
        '
        Me.TxtClosingCredit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtClosingCredit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtClosingCredit.Location = New System.Drawing.Point(914, 444)
        Me.TxtClosingCredit.Name = "TxtClosingCredit"
        Me.TxtClosingCredit.ReadOnly = True
        Me.TxtClosingCredit.Size = New System.Drawing.Size(127, 25)
        Me.TxtClosingCredit.TabIndex = 5
        Me.TxtClosingCredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtClosingDebit
        '
        Me.TxtClosingDebit.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TxtClosingDebit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TxtClosingDebit.Location = New System.Drawing.Point(769, 445)
        Me.TxtClosingDebit.Name = "TxtClosingDebit"
        Me.TxtClosingDebit.ReadOnly = True
        Me.TxtClosingDebit.Size = New System.Drawing.Size(127, 25)
        Me.TxtClosingDebit.TabIndex = 4
        Me.TxtClosingDebit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CloseButton3
        '
        Me.CloseButton3.BackColor = System.Drawing.Color.Red
        Me.CloseButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton3.Location = New System.Drawing.Point(1035, 4)
        Me.CloseButton3.Name = "CloseButton3"
        Me.CloseButton3.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton3.TabIndex = 5
        Me.CloseButton3.TabStop = False
        '
        'LblLedgerStockHdr
        '
        Me.LblLedgerStockHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.LblLedgerStockHdr.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblLedgerStockHdr.ForeColor = System.Drawing.Color.White
        Me.LblLedgerStockHdr.Location = New System.Drawing.Point(3, 4)
        Me.LblLedgerStockHdr.Name = "LblLedgerStockHdr"
        Me.LblLedgerStockHdr.Padding = New System.Windows.Forms.Padding(20, 0, 0, 0)
        Me.LblLedgerStockHdr.Size = New System.Drawing.Size(1026, 26)
        Me.LblLedgerStockHdr.TabIndex = 4
        Me.LblLedgerStockHdr.Text = "Closing Stock"
        Me.LblLedgerStockHdr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridLedgerStock
        '
        Me.GridLedgerStock.DataSource = Nothing
        Me.GridLedgerStock.Location = New System.Drawing.Point(7, 33)
        Me.GridLedgerStock.Name = "GridLedgerStock"
        Me.GridLedgerStock.OcxState = CType(resources.GetObject("GridLedgerStock.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridLedgerStock.Size = New System.Drawing.Size(1050, 405)
        Me.GridLedgerStock.TabIndex = 6
        '
        'PnlPandL
        '
        Me.PnlPandL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlPandL.Controls.Add(Me.CloseButton1)
        Me.PnlPandL.Controls.Add(Me.LblPandLHdr)
        Me.PnlPandL.Controls.Add(Me.DataGridStock)
        Me.PnlPandL.Location = New System.Drawing.Point(4, 58)
        Me.PnlPandL.Name = "PnlPandL"
        Me.PnlPandL.Size = New System.Drawing.Size(1177, 478)
        Me.PnlPandL.TabIndex = 286
        Me.PnlPandL.Visible = False
        '
        'CloseButton1
        '
        Me.CloseButton1.BackColor = System.Drawing.Color.Red
        Me.CloseButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton1.Location = New System.Drawing.Point(1148, 4)
        Me.CloseButton1.Name = "CloseButton1"
        Me.CloseButton1.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton1.TabIndex = 0
        Me.CloseButton1.TabStop = False
        '
        'LblPandLHdr
        '
        Me.LblPandLHdr.BackColor = System.Drawing.Color.Transparent
        Me.LblPandLHdr.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LblPandLHdr.ForeColor = System.Drawing.Color.Black
        Me.LblPandLHdr.Location = New System.Drawing.Point(9, 2)
        Me.LblPandLHdr.Name = "LblPandLHdr"
        Me.LblPandLHdr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LblPandLHdr.Size = New System.Drawing.Size(1155, 38)
        Me.LblPandLHdr.TabIndex = 286
        Me.LblPandLHdr.Text = "Sales Accounts"
        Me.LblPandLHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridStock
        '
        Me.DataGridStock.DataSource = Nothing
        Me.DataGridStock.Location = New System.Drawing.Point(8, 53)
        Me.DataGridStock.Name = "DataGridStock"
        Me.DataGridStock.OcxState = CType(resources.GetObject("DataGridStock.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DataGridStock.Size = New System.Drawing.Size(1160, 385)
        Me.DataGridStock.TabIndex = 0
        '
        'TimerCaption
        '
        Me.TimerCaption.Enabled = True
        Me.TimerCaption.Interval = 1000
        '
        'BalanceSheetReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1222, 602)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "BalanceSheetReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Balance Sheet"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.PnlMain.ResumeLayout(False)
        Me.PnlMain.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxHeader.ResumeLayout(False)
        Me.GroupBoxHeader.PerformLayout()
        Me.PnlDtl.ResumeLayout(False)
        Me.PnlDtl.PerformLayout()
        CType(Me.GrdSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLedgerStock.ResumeLayout(False)
        Me.PnlLedgerStock.PerformLayout()
        CType(Me.GridLedgerStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlPandL.ResumeLayout(False)
        CType(Me.DataGridStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
