Namespace ELMEVEX
Partial Class FrmExcelExportGSTR2B
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExcelExportGSTR2B))
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelNameError = New System.Windows.Forms.Label()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Chckb2b = New System.Windows.Forms.CheckBox()
        Me.ChckB2CL = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ButtonGSTR1Show = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ButtonDownload = New System.Windows.Forms.Button()
        Me.BtnExcel = New System.Windows.Forms.Button()
        Me.BtnImport = New System.Windows.Forms.Button()
        Me.LabelPayMode = New System.Windows.Forms.Label()
        Me.ComboBoxType = New System.Windows.Forms.ComboBox()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.BtnSelectFile = New System.Windows.Forms.Button()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.TabGSTR1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GridVoucherCLFC = New AxFPUSpreadADO.AxfpSpread()
        Me.GridVoucherDTL = New AxFPUSpreadADO.AxfpSpread()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GridB2BSEZ = New AxFPUSpreadADO.AxfpSpread()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GridCdnr = New AxFPUSpreadADO.AxfpSpread()
        Me.FileSelect = New System.Windows.Forms.OpenFileDialog()
        Me.AxfpSpread1 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread2 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread3 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread4 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread5 = New AxFPUSpreadADO.AxfpSpread()
        Me.GridAxfpSpread4 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread6 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread7 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread8 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread9 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread10 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread11 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread12 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread13 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread14 = New AxFPUSpreadADO.AxfpSpread()
        Me.AxfpSpread15 = New AxFPUSpreadADO.AxfpSpread()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabGSTR1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridVoucherCLFC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridVoucherDTL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridB2BSEZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.GridCdnr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAxfpSpread4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'imgIcon
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.DarkRed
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
        Me.imgIcon.Images.SetKeyName(18, "bmp36.bmp")
        Me.imgIcon.Images.SetKeyName(19, "bmp50.bmp")
        'TextBoxCompany
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(9, 32)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(242, 21)
        Me.TextBoxCompany.TabIndex = 0
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name"
        'LabelTo
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(383, 10)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 0
        Me.LabelTo.Text = "To Date"
        'DateTimePickerToDate
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(384, 31)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 0
        'DateTimePickerFromDate
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(272, 30)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(91, 21)
        Me.DateTimePickerFromDate.TabIndex = 0
        'LabelNameError
        Me.LabelNameError.AutoSize = True
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(99, 9)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(12, 15)
        Me.LabelNameError.TabIndex = 10
        Me.LabelNameError.Text = "*"
        'LabelDate
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(272, 9)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        'lblMessage
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Black
        Me.lblMessage.Location = New System.Drawing.Point(408, 5)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(114, 20)
        Me.lblMessage.TabIndex = 16
        Me.lblMessage.Text = "Please Wait......"
        Me.lblMessage.Visible = False
        'ProgressBar1
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 4)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(377, 23)
        Me.ProgressBar1.TabIndex = 17
        Me.ProgressBar1.Visible = False
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.LightBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelCaption)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1284, 27)
        Me.Panel1.TabIndex = 18
        'LabelCaption
        Me.LabelCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(22, -1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1192, 32)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "GSTR 2B EXPORT DOCUMENT"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Panel2
        Me.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Chckb2b)
        Me.Panel2.Controls.Add(Me.ChckB2CL)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.lblMessage)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 616)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1284, 32)
        Me.Panel2.TabIndex = 19
        'Panel3
        Me.Panel3.Location = New System.Drawing.Point(574, 11)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(402, 2)
        Me.Panel3.TabIndex = 21
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1096, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(108, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "EXPORT TO JSON"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        'Chckb2b
        Me.Chckb2b.AutoSize = True
        Me.Chckb2b.Location = New System.Drawing.Point(686, 8)
        Me.Chckb2b.Name = "Chckb2b"
        Me.Chckb2b.Size = New System.Drawing.Size(94, 17)
        Me.Chckb2b.TabIndex = 20
        Me.Chckb2b.Text = "(B2B,SEZ,DE)"
        Me.Chckb2b.UseVisualStyleBackColor = True
        Me.Chckb2b.Visible = False
        'ChckB2CL
        Me.ChckB2CL.AutoSize = True
        Me.ChckB2CL.Location = New System.Drawing.Point(786, 10)
        Me.ChckB2CL.Name = "ChckB2CL"
        Me.ChckB2CL.Size = New System.Drawing.Size(64, 17)
        Me.ChckB2CL.TabIndex = 20
        Me.ChckB2CL.Text = "B2CL(5)"
        Me.ChckB2CL.UseVisualStyleBackColor = True
        Me.ChckB2CL.Visible = False
        'CheckBox2
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(882, 11)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox2.TabIndex = 20
        Me.CheckBox2.Text = "(B2B,SEZ,DE)"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(982, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(108, 25)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "EXPORT TO JSON"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        'Panel4
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.ButtonGSTR1Show)
        Me.Panel4.Controls.Add(Me.SplitContainer1)
        Me.Panel4.Controls.Add(Me.TabGSTR1)
        Me.Panel4.Location = New System.Drawing.Point(0, 28)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1537, 587)
        Me.Panel4.TabIndex = 0
        'ButtonGSTR1Show
        Me.ButtonGSTR1Show.BackColor = System.Drawing.Color.DodgerBlue
        Me.ButtonGSTR1Show.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGSTR1Show.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonGSTR1Show.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonGSTR1Show.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGSTR1Show.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.ButtonGSTR1Show.Location = New System.Drawing.Point(519, 35)
        Me.ButtonGSTR1Show.Name = "ButtonGSTR1Show"
        Me.ButtonGSTR1Show.Size = New System.Drawing.Size(63, 27)
        Me.ButtonGSTR1Show.TabIndex = 0
        Me.ButtonGSTR1Show.Text = "Show"
        Me.ButtonGSTR1Show.UseVisualStyleBackColor = False
        'SplitContainer1
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(25, 10)
        Me.SplitContainer1.Name = "SplitContainer1"
        'SplitContainer1.Panel1
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxCompany)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelNameError)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DateTimePickerToDate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DateTimePickerFromDate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelTo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelDate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.BtnExcel)
        'SplitContainer1.Panel2
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonDownload)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BtnImport)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelPayMode)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ComboBoxType)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtFilePath)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BtnSelectFile)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblFile)
        Me.SplitContainer1.Size = New System.Drawing.Size(1180, 62)
        Me.SplitContainer1.SplitterDistance = 566
        Me.SplitContainer1.TabIndex = 11
        'BtnExcel
        Me.BtnExcel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExcel.Location = New System.Drawing.Point(484, 28)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(75, 26)
        Me.BtnExcel.TabIndex = 1
        Me.BtnExcel.Text = "Excel"
        'ButtonDownload
        Me.ButtonDownload.BackColor = System.Drawing.Color.Green
        Me.ButtonDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDownload.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDownload.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonDownload.Location = New System.Drawing.Point(518, 3)
        Me.ButtonDownload.Name = "ButtonDownload"
        Me.ButtonDownload.Size = New System.Drawing.Size(85, 26)
        Me.ButtonDownload.TabIndex = 21
        Me.ButtonDownload.Text = "Download"
        Me.ButtonDownload.UseVisualStyleBackColor = False
        'BtnImport
        Me.BtnImport.BackColor = System.Drawing.Color.DodgerBlue
        Me.BtnImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnImport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImport.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.BtnImport.Location = New System.Drawing.Point(518, 29)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(85, 25)
        Me.BtnImport.TabIndex = 20
        Me.BtnImport.Text = "Import"
        Me.BtnImport.UseVisualStyleBackColor = False
        'LabelPayMode
        Me.LabelPayMode.AutoSize = True
        Me.LabelPayMode.BackColor = System.Drawing.Color.Transparent
        Me.LabelPayMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPayMode.Location = New System.Drawing.Point(7, 9)
        Me.LabelPayMode.Name = "LabelPayMode"
        Me.LabelPayMode.Size = New System.Drawing.Size(33, 15)
        Me.LabelPayMode.TabIndex = 18
        Me.LabelPayMode.Text = "Type"
        'ComboBoxType
        Me.ComboBoxType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxType.FormattingEnabled = True
        Me.ComboBoxType.Items.AddRange(New Object() {"B2B", "B2BA", "B2B-CDNR"})
        Me.ComboBoxType.Location = New System.Drawing.Point(7, 31)
        Me.ComboBoxType.Name = "ComboBoxType"
        Me.ComboBoxType.Size = New System.Drawing.Size(92, 23)
        Me.ComboBoxType.TabIndex = 19
        'txtFilePath
        Me.txtFilePath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilePath.Location = New System.Drawing.Point(112, 30)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Size = New System.Drawing.Size(381, 23)
        Me.txtFilePath.TabIndex = 16
        'BtnSelectFile
        Me.BtnSelectFile.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.BtnSelectFile.Location = New System.Drawing.Point(490, 29)
        Me.BtnSelectFile.Name = "BtnSelectFile"
        Me.BtnSelectFile.Size = New System.Drawing.Size(24, 25)
        Me.BtnSelectFile.TabIndex = 15
        Me.BtnSelectFile.Text = "......"
        Me.BtnSelectFile.UseVisualStyleBackColor = True
        'lblFile
        Me.lblFile.AutoSize = True
        Me.lblFile.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.Location = New System.Drawing.Point(113, 10)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(52, 15)
        Me.lblFile.TabIndex = 17
        Me.lblFile.Text = "File Path"
        'TabGSTR1
        Me.TabGSTR1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabGSTR1.Controls.Add(Me.TabPage1)
        Me.TabGSTR1.Controls.Add(Me.TabPage2)
        Me.TabGSTR1.Controls.Add(Me.TabPage5)
        Me.TabGSTR1.Location = New System.Drawing.Point(5, 80)
        Me.TabGSTR1.Name = "TabGSTR1"
        Me.TabGSTR1.SelectedIndex = 0
        Me.TabGSTR1.Size = New System.Drawing.Size(1275, 413)
        Me.TabGSTR1.TabIndex = 0
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GridVoucherCLFC)
        Me.TabPage1.Controls.Add(Me.GridVoucherDTL)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1267, 387)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Main Form of GSTR 2B"
        Me.TabPage1.UseVisualStyleBackColor = True
        'GridVoucherCLFC
        Me.GridVoucherCLFC.DataSource = Nothing
        Me.GridVoucherCLFC.Location = New System.Drawing.Point(2, 2)
        Me.GridVoucherCLFC.Name = "GridVoucherCLFC"
        Me.GridVoucherCLFC.OcxState = CType(resources.GetObject("GridVoucherCLFC.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridVoucherCLFC.Size = New System.Drawing.Size(1270, 359)
        Me.GridVoucherCLFC.TabIndex = 1
        'GridVoucherDTL
        Me.GridVoucherDTL.DataSource = Nothing
        Me.GridVoucherDTL.Location = New System.Drawing.Point(6, 6)
        Me.GridVoucherDTL.Name = "GridVoucherDTL"
        Me.GridVoucherDTL.OcxState = CType(resources.GetObject("GridVoucherDTL.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridVoucherDTL.Size = New System.Drawing.Size(1230, 120)
        Me.GridVoucherDTL.TabIndex = 0
        Me.GridVoucherDTL.Visible = False
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GridB2BSEZ)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1267, 387)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "B2B-SEZ-DE"
        Me.TabPage2.UseVisualStyleBackColor = True
        'GridB2BSEZ
        Me.GridB2BSEZ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridB2BSEZ.DataSource = Nothing
        Me.GridB2BSEZ.Location = New System.Drawing.Point(6, 6)
        Me.GridB2BSEZ.Name = "GridB2BSEZ"
        Me.GridB2BSEZ.OcxState = CType(resources.GetObject("GridB2BSEZ.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridB2BSEZ.Size = New System.Drawing.Size(1266, 375)
        Me.GridB2BSEZ.TabIndex = 0
        'TabPage5
        Me.TabPage5.Controls.Add(Me.GridCdnr)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1267, 387)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "CDNR"
        Me.TabPage5.UseVisualStyleBackColor = True
        'GridCdnr
        Me.GridCdnr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridCdnr.DataSource = Nothing
        Me.GridCdnr.Location = New System.Drawing.Point(3, 3)
        Me.GridCdnr.Name = "GridCdnr"
        Me.GridCdnr.OcxState = CType(resources.GetObject("GridCdnr.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridCdnr.Size = New System.Drawing.Size(1272, 354)
        Me.GridCdnr.TabIndex = 0
        'FileSelect
        Me.FileSelect.Filter = "Excel(*.xls,*.xlsx)|*.xls;*.xlsx"
        'AxfpSpread1
        Me.AxfpSpread1.DataSource = Nothing
        Me.AxfpSpread1.Location = New System.Drawing.Point(28, 211)
        Me.AxfpSpread1.Name = "AxfpSpread1"
        Me.AxfpSpread1.OcxState = CType(resources.GetObject("AxfpSpread1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread1.Size = New System.Drawing.Size(1111, 115)
        Me.AxfpSpread1.TabIndex = 22
        'AxfpSpread2
        Me.AxfpSpread2.DataSource = Nothing
        Me.AxfpSpread2.Location = New System.Drawing.Point(9, 9)
        Me.AxfpSpread2.Name = "AxfpSpread2"
        Me.AxfpSpread2.OcxState = CType(resources.GetObject("AxfpSpread2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread2.Size = New System.Drawing.Size(246, 121)
        Me.AxfpSpread2.TabIndex = 0
        'AxfpSpread3
        Me.AxfpSpread3.DataSource = Nothing
        Me.AxfpSpread3.Location = New System.Drawing.Point(9, 136)
        Me.AxfpSpread3.Name = "AxfpSpread3"
        Me.AxfpSpread3.OcxState = CType(resources.GetObject("AxfpSpread3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread3.Size = New System.Drawing.Size(289, 167)
        Me.AxfpSpread3.TabIndex = 1
        'AxfpSpread4
        Me.AxfpSpread4.DataSource = Nothing
        Me.AxfpSpread4.Location = New System.Drawing.Point(6, 6)
        Me.AxfpSpread4.Name = "AxfpSpread4"
        Me.AxfpSpread4.OcxState = CType(resources.GetObject("AxfpSpread4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread4.Size = New System.Drawing.Size(1183, 123)
        Me.AxfpSpread4.TabIndex = 0
        'AxfpSpread5
        Me.AxfpSpread5.DataSource = Nothing
        Me.AxfpSpread5.Location = New System.Drawing.Point(6, 135)
        Me.AxfpSpread5.Name = "AxfpSpread5"
        Me.AxfpSpread5.OcxState = CType(resources.GetObject("AxfpSpread5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread5.Size = New System.Drawing.Size(1193, 312)
        Me.AxfpSpread5.TabIndex = 1
        'GridAxfpSpread4
        Me.GridAxfpSpread4.DataSource = Nothing
        Me.GridAxfpSpread4.Location = New System.Drawing.Point(6, 135)
        Me.GridAxfpSpread4.Name = "GridAxfpSpread4"
        Me.GridAxfpSpread4.OcxState = CType(resources.GetObject("GridAxfpSpread4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridAxfpSpread4.Size = New System.Drawing.Size(1193, 312)
        Me.GridAxfpSpread4.TabIndex = 1
        'AxfpSpread6
        Me.AxfpSpread6.DataSource = Nothing
        Me.AxfpSpread6.Location = New System.Drawing.Point(6, 6)
        Me.AxfpSpread6.Name = "AxfpSpread6"
        Me.AxfpSpread6.OcxState = CType(resources.GetObject("AxfpSpread6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread6.Size = New System.Drawing.Size(1203, 441)
        Me.AxfpSpread6.TabIndex = 0
        'AxfpSpread7
        Me.AxfpSpread7.DataSource = Nothing
        Me.AxfpSpread7.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread7.Name = "AxfpSpread7"
        Me.AxfpSpread7.OcxState = CType(resources.GetObject("AxfpSpread7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread7.Size = New System.Drawing.Size(1207, 447)
        Me.AxfpSpread7.TabIndex = 0
        'AxfpSpread8
        Me.AxfpSpread8.DataSource = Nothing
        Me.AxfpSpread8.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread8.Name = "AxfpSpread8"
        Me.AxfpSpread8.OcxState = CType(resources.GetObject("AxfpSpread8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread8.Size = New System.Drawing.Size(1207, 450)
        Me.AxfpSpread8.TabIndex = 0
        'AxfpSpread9
        Me.AxfpSpread9.DataSource = Nothing
        Me.AxfpSpread9.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread9.Name = "AxfpSpread9"
        Me.AxfpSpread9.OcxState = CType(resources.GetObject("AxfpSpread9.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread9.Size = New System.Drawing.Size(1212, 447)
        Me.AxfpSpread9.TabIndex = 0
        'AxfpSpread10
        Me.AxfpSpread10.DataSource = Nothing
        Me.AxfpSpread10.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread10.Name = "AxfpSpread10"
        Me.AxfpSpread10.OcxState = CType(resources.GetObject("AxfpSpread10.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread10.Size = New System.Drawing.Size(1196, 447)
        Me.AxfpSpread10.TabIndex = 0
        'AxfpSpread11
        Me.AxfpSpread11.DataSource = Nothing
        Me.AxfpSpread11.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread11.Name = "AxfpSpread11"
        Me.AxfpSpread11.OcxState = CType(resources.GetObject("AxfpSpread11.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread11.Size = New System.Drawing.Size(1207, 447)
        Me.AxfpSpread11.TabIndex = 0
        'AxfpSpread12
        Me.AxfpSpread12.DataSource = Nothing
        Me.AxfpSpread12.Location = New System.Drawing.Point(3, 47)
        Me.AxfpSpread12.Name = "AxfpSpread12"
        Me.AxfpSpread12.OcxState = CType(resources.GetObject("AxfpSpread12.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread12.Size = New System.Drawing.Size(1209, 410)
        Me.AxfpSpread12.TabIndex = 0
        'AxfpSpread13
        Me.AxfpSpread13.DataSource = Nothing
        Me.AxfpSpread13.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread13.Name = "AxfpSpread13"
        Me.AxfpSpread13.OcxState = CType(resources.GetObject("AxfpSpread13.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread13.Size = New System.Drawing.Size(1209, 447)
        Me.AxfpSpread13.TabIndex = 0
        'AxfpSpread14
        Me.AxfpSpread14.DataSource = Nothing
        Me.AxfpSpread14.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread14.Name = "AxfpSpread14"
        Me.AxfpSpread14.OcxState = CType(resources.GetObject("AxfpSpread14.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread14.Size = New System.Drawing.Size(1212, 447)
        Me.AxfpSpread14.TabIndex = 0
        'AxfpSpread15
        Me.AxfpSpread15.DataSource = Nothing
        Me.AxfpSpread15.Location = New System.Drawing.Point(3, 3)
        Me.AxfpSpread15.Name = "AxfpSpread15"
        Me.AxfpSpread15.OcxState = CType(resources.GetObject("AxfpSpread15.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread15.Size = New System.Drawing.Size(1212, 447)
        Me.AxfpSpread15.TabIndex = 0
        'FrmExcelExportGSTR2B
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1284, 648)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "FrmExcelExportGSTR2B"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Excel to Export"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabGSTR1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GridVoucherCLFC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridVoucherDTL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridB2BSEZ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.GridCdnr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAxfpSpread4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
