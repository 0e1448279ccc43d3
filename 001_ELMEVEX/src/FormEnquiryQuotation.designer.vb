Namespace ELMEVEX
Partial Class FormEnquiryQuotation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEnquiryQuotation))
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.Panelheader = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Labelheader = New System.Windows.Forms.Label()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.PanelBdy = New System.Windows.Forms.Panel()
        Me.PanelImage = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBoxlogo = New System.Windows.Forms.PictureBox()
        Me.Lbproductname = New System.Windows.Forms.Label()
        Me.lblFileType = New System.Windows.Forms.Label()
        Me.cbFileType = New System.Windows.Forms.ComboBox()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.GroupBoxAddDelete = New System.Windows.Forms.GroupBox()
        Me.ButtonAddRow = New System.Windows.Forms.Button()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonDeleteRow = New System.Windows.Forms.Button()
        Me.Textpaytearms = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextTerms = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.griddetails = New AxFPUSpreadADO.AxfpSpread()
        Me.TextNetAmt = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextCessAmt = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextGSTAmt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextDiscAmt = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextGrossAmt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panelbodyheader = New System.Windows.Forms.Panel()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.RadioButtonDrop = New System.Windows.Forms.RadioButton()
        Me.RadioButtonConfirm = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPipeline = New System.Windows.Forms.RadioButton()
        Me.lblState = New System.Windows.Forms.Label()
        Me.TextRemarks = New System.Windows.Forms.TextBox()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextEnqNo = New System.Windows.Forms.TextBox()
        Me.TextQuotationNo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCustomerName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.EnqDate = New System.Windows.Forms.DateTimePicker()
        Me.DTDateQuotation = New System.Windows.Forms.DateTimePicker()
        Me.ButtonLoadAll = New System.Windows.Forms.Button()
        Me.TextEmailId = New System.Windows.Forms.TextBox()
        Me.TextPhoneNo = New System.Windows.Forms.TextBox()
        Me.TextMobileNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextAdd2 = New System.Windows.Forms.TextBox()
        Me.TextCountry = New System.Windows.Forms.TextBox()
        Me.TextPinCon = New System.Windows.Forms.TextBox()
        Me.TextAdd1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextCity = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextConectPerson = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxCompany = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelBranch = New System.Windows.Forms.Label()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.txtProduct = New System.Windows.Forms.TextBox()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.lblProduct = New System.Windows.Forms.Label()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.PanelBody.SuspendLayout()
        Me.Panelheader.SuspendLayout()
        Me.PanelBdy.SuspendLayout()
        Me.PanelImage.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAddDelete.SuspendLayout()
        CType(Me.griddetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelbodyheader.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.LightBlue
        Me.PanelBody.Controls.Add(Me.Panelheader)
        Me.PanelBody.Controls.Add(Me.PanelBdy)
        Me.PanelBody.Controls.Add(Me.Panelbodyheader)
        Me.PanelBody.Controls.Add(Me.PanelFooter)
        Me.PanelBody.Location = New System.Drawing.Point(1, 0)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1243, 575)
        Me.PanelBody.TabIndex = 0
        '
        'Panelheader
        '
        Me.Panelheader.BackColor = System.Drawing.Color.Transparent
        Me.Panelheader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelheader.Controls.Add(Me.Button3)
        Me.Panelheader.Controls.Add(Me.Button4)
        Me.Panelheader.Controls.Add(Me.Labelheader)
        Me.Panelheader.Controls.Add(Me.tbrGeneral)
        Me.Panelheader.Location = New System.Drawing.Point(0, 0)
        Me.Panelheader.Name = "Panelheader"
        Me.Panelheader.Size = New System.Drawing.Size(1243, 41)
        Me.Panelheader.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(1183, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 154
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.BackgroundImage = My.Resources.Resources._Exit
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(1212, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 26)
        Me.Button4.TabIndex = 153
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Labelheader
        '
        Me.Labelheader.AutoSize = True
        Me.Labelheader.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelheader.Location = New System.Drawing.Point(1025, 7)
        Me.Labelheader.Name = "Labelheader"
        Me.Labelheader.Size = New System.Drawing.Size(150, 24)
        Me.Labelheader.TabIndex = 0
        Me.Labelheader.Text = "CRM->Quotation"
        Me.Labelheader.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1241, 42)
        Me.tbrGeneral.TabIndex = 8
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'PanelBdy
        '
        Me.PanelBdy.BackColor = System.Drawing.Color.White
        Me.PanelBdy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBdy.Controls.Add(Me.PanelImage)
        Me.PanelBdy.Controls.Add(Me.lblFileType)
        Me.PanelBdy.Controls.Add(Me.cbFileType)
        Me.PanelBdy.Controls.Add(Me.btnDownload)
        Me.PanelBdy.Controls.Add(Me.btnUpload)
        Me.PanelBdy.Controls.Add(Me.GroupBoxAddDelete)
        Me.PanelBdy.Controls.Add(Me.Textpaytearms)
        Me.PanelBdy.Controls.Add(Me.Label11)
        Me.PanelBdy.Controls.Add(Me.TextTerms)
        Me.PanelBdy.Controls.Add(Me.Label10)
        Me.PanelBdy.Controls.Add(Me.griddetails)
        Me.PanelBdy.Controls.Add(Me.TextNetAmt)
        Me.PanelBdy.Controls.Add(Me.Label16)
        Me.PanelBdy.Controls.Add(Me.TextCessAmt)
        Me.PanelBdy.Controls.Add(Me.Label22)
        Me.PanelBdy.Controls.Add(Me.TextGSTAmt)
        Me.PanelBdy.Controls.Add(Me.Label15)
        Me.PanelBdy.Controls.Add(Me.TextDiscAmt)
        Me.PanelBdy.Controls.Add(Me.Label14)
        Me.PanelBdy.Controls.Add(Me.TextGrossAmt)
        Me.PanelBdy.Controls.Add(Me.Label13)
        Me.PanelBdy.Location = New System.Drawing.Point(0, 158)
        Me.PanelBdy.Name = "PanelBdy"
        Me.PanelBdy.Size = New System.Drawing.Size(1243, 377)
        Me.PanelBdy.TabIndex = 3
        '
        'PanelImage
        '
        Me.PanelImage.BackColor = System.Drawing.Color.Transparent
        Me.PanelImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelImage.Controls.Add(Me.PictureBox1)
        Me.PanelImage.Controls.Add(Me.PictureBoxlogo)
        Me.PanelImage.Controls.Add(Me.Lbproductname)
        Me.PanelImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelImage.Location = New System.Drawing.Point(274, 39)
        Me.PanelImage.Name = "PanelImage"
        Me.PanelImage.Size = New System.Drawing.Size(273, 215)
        Me.PanelImage.TabIndex = 102
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(251, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(17, 19)
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        '
        'PictureBoxlogo
        '
        Me.PictureBoxlogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxlogo.Location = New System.Drawing.Point(5, 18)
        Me.PictureBoxlogo.Name = "PictureBoxlogo"
        Me.PictureBoxlogo.Size = New System.Drawing.Size(261, 193)
        Me.PictureBoxlogo.TabIndex = 19
        Me.PictureBoxlogo.TabStop = False
        '
        'Lbproductname
        '
        Me.Lbproductname.BackColor = System.Drawing.Color.Transparent
        Me.Lbproductname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbproductname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbproductname.Location = New System.Drawing.Point(5, 0)
        Me.Lbproductname.Name = "Lbproductname"
        Me.Lbproductname.Size = New System.Drawing.Size(244, 15)
        Me.Lbproductname.TabIndex = 0
        Me.Lbproductname.Text = "Product Name"
        Me.Lbproductname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.lblFileType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileType.Location = New System.Drawing.Point(402, 347)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(65, 15)
        Me.lblFileType.TabIndex = 19
        Me.lblFileType.Text = "File Type"
        Me.lblFileType.Visible = False
        '
        'cbFileType
        '
        Me.cbFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFileType.FormattingEnabled = True
        Me.cbFileType.Items.AddRange(New Object() {"Select File Type", "Joint Photographic Experts Group (*. JPG)|*.jpg", "Microsoft Word (*. docx)|*.docx", "Microsoft Word (*. doc)|*.doc", "PNG File (*. png)|*.png", "Microsoft Excel (*. xlsx)|*.xlsx", "Microsoft Excel (*. xls)|*.xls"})
        Me.cbFileType.Location = New System.Drawing.Point(470, 344)
        Me.cbFileType.Name = "cbFileType"
        Me.cbFileType.Size = New System.Drawing.Size(257, 21)
        Me.cbFileType.TabIndex = 18
        Me.cbFileType.Visible = False
        '
        'btnDownload
        '
        Me.btnDownload.Location = New System.Drawing.Point(822, 342)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(75, 23)
        Me.btnDownload.TabIndex = 17
        Me.btnDownload.Text = "Download"
        Me.btnDownload.UseVisualStyleBackColor = True
        Me.btnDownload.Visible = False
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(740, 343)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(75, 23)
        Me.btnUpload.TabIndex = 16
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
        Me.btnUpload.Visible = False
        '
        'GroupBoxAddDelete
        '
        Me.GroupBoxAddDelete.BackColor = System.Drawing.Color.White
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonAddRow)
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonDeleteRow)
        Me.GroupBoxAddDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDelete.Location = New System.Drawing.Point(7, 274)
        Me.GroupBoxAddDelete.Name = "GroupBoxAddDelete"
        Me.GroupBoxAddDelete.Size = New System.Drawing.Size(57, 33)
        Me.GroupBoxAddDelete.TabIndex = 0
        Me.GroupBoxAddDelete.TabStop = False
        '
        'ButtonAddRow
        '
        Me.ButtonAddRow.BackColor = System.Drawing.Color.Transparent
        Me.ButtonAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonAddRow.ImageIndex = 7
        Me.ButtonAddRow.ImageList = Me.imgIcon
        Me.ButtonAddRow.Location = New System.Drawing.Point(2, 7)
        Me.ButtonAddRow.Name = "ButtonAddRow"
        Me.ButtonAddRow.Size = New System.Drawing.Size(24, 26)
        Me.ButtonAddRow.TabIndex = 0
        Me.ButtonAddRow.TabStop = False
        Me.ButtonAddRow.UseVisualStyleBackColor = False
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
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDeleteRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonDeleteRow.ImageIndex = 8
        Me.ButtonDeleteRow.ImageList = Me.imgIcon
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(30, 7)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(24, 26)
        Me.ButtonDeleteRow.TabIndex = 0
        Me.ButtonDeleteRow.TabStop = False
        '
        'Textpaytearms
        '
        Me.Textpaytearms.BackColor = System.Drawing.Color.White
        Me.Textpaytearms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Textpaytearms.Location = New System.Drawing.Point(740, 304)
        Me.Textpaytearms.Multiline = True
        Me.Textpaytearms.Name = "Textpaytearms"
        Me.Textpaytearms.Size = New System.Drawing.Size(474, 25)
        Me.Textpaytearms.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(643, 307)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Payment Terms"
        '
        'TextTerms
        '
        Me.TextTerms.BackColor = System.Drawing.Color.White
        Me.TextTerms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextTerms.Location = New System.Drawing.Point(161, 304)
        Me.TextTerms.Multiline = True
        Me.TextTerms.Name = "TextTerms"
        Me.TextTerms.Size = New System.Drawing.Size(476, 25)
        Me.TextTerms.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(71, 307)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 15)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Delivery Terms"
        '
        'griddetails
        '
        Me.griddetails.DataSource = Nothing
        Me.griddetails.Location = New System.Drawing.Point(7, 4)
        Me.griddetails.Name = "griddetails"
        Me.griddetails.OcxState = CType(resources.GetObject("griddetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.griddetails.Size = New System.Drawing.Size(1230, 266)
        Me.griddetails.TabIndex = 13
        '
        'TextNetAmt
        '
        Me.TextNetAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextNetAmt.Location = New System.Drawing.Point(1111, 277)
        Me.TextNetAmt.Name = "TextNetAmt"
        Me.TextNetAmt.ReadOnly = True
        Me.TextNetAmt.Size = New System.Drawing.Size(111, 21)
        Me.TextNetAmt.TabIndex = 0
        Me.TextNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1030, 280)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Net Amount"
        '
        'TextCessAmt
        '
        Me.TextCessAmt.AcceptsReturn = True
        Me.TextCessAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextCessAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCessAmt.Location = New System.Drawing.Point(927, 277)
        Me.TextCessAmt.Name = "TextCessAmt"
        Me.TextCessAmt.ReadOnly = True
        Me.TextCessAmt.Size = New System.Drawing.Size(85, 21)
        Me.TextCessAmt.TabIndex = 0
        Me.TextCessAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Enabled = False
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(835, 280)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 15)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Cess Amount"
        '
        'TextGSTAmt
        '
        Me.TextGSTAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextGSTAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextGSTAmt.Location = New System.Drawing.Point(740, 277)
        Me.TextGSTAmt.Name = "TextGSTAmt"
        Me.TextGSTAmt.ReadOnly = True
        Me.TextGSTAmt.Size = New System.Drawing.Size(85, 21)
        Me.TextGSTAmt.TabIndex = 0
        Me.TextGSTAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(653, 280)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 15)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "GST Amount"
        '
        'TextDiscAmt
        '
        Me.TextDiscAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextDiscAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextDiscAmt.Location = New System.Drawing.Point(553, 277)
        Me.TextDiscAmt.Name = "TextDiscAmt"
        Me.TextDiscAmt.ReadOnly = True
        Me.TextDiscAmt.Size = New System.Drawing.Size(84, 21)
        Me.TextDiscAmt.TabIndex = 0
        Me.TextDiscAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(432, 280)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Discount Amount"
        '
        'TextGrossAmt
        '
        Me.TextGrossAmt.BackColor = System.Drawing.SystemColors.Info
        Me.TextGrossAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextGrossAmt.Location = New System.Drawing.Point(309, 277)
        Me.TextGrossAmt.Name = "TextGrossAmt"
        Me.TextGrossAmt.ReadOnly = True
        Me.TextGrossAmt.Size = New System.Drawing.Size(104, 21)
        Me.TextGrossAmt.TabIndex = 0
        Me.TextGrossAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(210, 280)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Gross Amount"
        '
        'Panelbodyheader
        '
        Me.Panelbodyheader.BackColor = System.Drawing.Color.White
        Me.Panelbodyheader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelbodyheader.Controls.Add(Me.txtSubject)
        Me.Panelbodyheader.Controls.Add(Me.lblSubject)
        Me.Panelbodyheader.Controls.Add(Me.RadioButtonDrop)
        Me.Panelbodyheader.Controls.Add(Me.RadioButtonConfirm)
        Me.Panelbodyheader.Controls.Add(Me.RadioButtonPipeline)
        Me.Panelbodyheader.Controls.Add(Me.lblState)
        Me.Panelbodyheader.Controls.Add(Me.TextRemarks)
        Me.Panelbodyheader.Controls.Add(Me.CmbState)
        Me.Panelbodyheader.Controls.Add(Me.txtStateCode)
        Me.Panelbodyheader.Controls.Add(Me.Label9)
        Me.Panelbodyheader.Controls.Add(Me.Label21)
        Me.Panelbodyheader.Controls.Add(Me.Label17)
        Me.Panelbodyheader.Controls.Add(Me.Label2)
        Me.Panelbodyheader.Controls.Add(Me.TextEnqNo)
        Me.Panelbodyheader.Controls.Add(Me.TextQuotationNo)
        Me.Panelbodyheader.Controls.Add(Me.Label12)
        Me.Panelbodyheader.Controls.Add(Me.txtCustomerName)
        Me.Panelbodyheader.Controls.Add(Me.Label4)
        Me.Panelbodyheader.Controls.Add(Me.Label1)
        Me.Panelbodyheader.Controls.Add(Me.EnqDate)
        Me.Panelbodyheader.Controls.Add(Me.DTDateQuotation)
        Me.Panelbodyheader.Controls.Add(Me.ButtonLoadAll)
        Me.Panelbodyheader.Controls.Add(Me.TextEmailId)
        Me.Panelbodyheader.Controls.Add(Me.TextPhoneNo)
        Me.Panelbodyheader.Controls.Add(Me.TextMobileNo)
        Me.Panelbodyheader.Controls.Add(Me.Label8)
        Me.Panelbodyheader.Controls.Add(Me.TextAdd2)
        Me.Panelbodyheader.Controls.Add(Me.TextCountry)
        Me.Panelbodyheader.Controls.Add(Me.TextPinCon)
        Me.Panelbodyheader.Controls.Add(Me.TextAdd1)
        Me.Panelbodyheader.Controls.Add(Me.Label7)
        Me.Panelbodyheader.Controls.Add(Me.Label18)
        Me.Panelbodyheader.Controls.Add(Me.TextCity)
        Me.Panelbodyheader.Controls.Add(Me.Label20)
        Me.Panelbodyheader.Controls.Add(Me.TextConectPerson)
        Me.Panelbodyheader.Controls.Add(Me.Label6)
        Me.Panelbodyheader.Controls.Add(Me.Label19)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxBranch)
        Me.Panelbodyheader.Controls.Add(Me.Label3)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxCompany)
        Me.Panelbodyheader.Controls.Add(Me.Label5)
        Me.Panelbodyheader.Controls.Add(Me.LabelBranch)
        Me.Panelbodyheader.Controls.Add(Me.LabelCompany)
        Me.Panelbodyheader.Controls.Add(Me.Label23)
        Me.Panelbodyheader.Location = New System.Drawing.Point(0, 40)
        Me.Panelbodyheader.Name = "Panelbodyheader"
        Me.Panelbodyheader.Size = New System.Drawing.Size(1243, 119)
        Me.Panelbodyheader.TabIndex = 2
        '
        'txtSubject
        '
        Me.txtSubject.BackColor = System.Drawing.Color.White
        Me.txtSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.Location = New System.Drawing.Point(438, 84)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(183, 21)
        Me.txtSubject.TabIndex = 23
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.Location = New System.Drawing.Point(387, 87)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(48, 15)
        Me.lblSubject.TabIndex = 22
        Me.lblSubject.Text = "Subject"
        '
        'RadioButtonDrop
        '
        Me.RadioButtonDrop.AutoSize = True
        Me.RadioButtonDrop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDrop.ForeColor = System.Drawing.Color.ForestGreen
        Me.RadioButtonDrop.Location = New System.Drawing.Point(1152, 94)
        Me.RadioButtonDrop.Name = "RadioButtonDrop"
        Me.RadioButtonDrop.Size = New System.Drawing.Size(80, 19)
        Me.RadioButtonDrop.TabIndex = 20
        Me.RadioButtonDrop.Text = "Dropped"
        Me.RadioButtonDrop.UseVisualStyleBackColor = True
        '
        'RadioButtonConfirm
        '
        Me.RadioButtonConfirm.AutoSize = True
        Me.RadioButtonConfirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonConfirm.ForeColor = System.Drawing.Color.DeepPink
        Me.RadioButtonConfirm.Location = New System.Drawing.Point(1061, 94)
        Me.RadioButtonConfirm.Name = "RadioButtonConfirm"
        Me.RadioButtonConfirm.Size = New System.Drawing.Size(91, 19)
        Me.RadioButtonConfirm.TabIndex = 19
        Me.RadioButtonConfirm.Text = "Confirmed"
        Me.RadioButtonConfirm.UseVisualStyleBackColor = True
        '
        'RadioButtonPipeline
        '
        Me.RadioButtonPipeline.AutoSize = True
        Me.RadioButtonPipeline.Checked = True
        Me.RadioButtonPipeline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonPipeline.ForeColor = System.Drawing.Color.Purple
        Me.RadioButtonPipeline.Location = New System.Drawing.Point(982, 94)
        Me.RadioButtonPipeline.Name = "RadioButtonPipeline"
        Me.RadioButtonPipeline.Size = New System.Drawing.Size(78, 19)
        Me.RadioButtonPipeline.TabIndex = 18
        Me.RadioButtonPipeline.TabStop = True
        Me.RadioButtonPipeline.Text = "Pipeline"
        Me.RadioButtonPipeline.UseVisualStyleBackColor = True
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblState.Location = New System.Drawing.Point(COLExPer, 89)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(35, 15)
        Me.lblState.TabIndex = 0
        Me.lblState.Text = "State"
        '
        'TextRemarks
        '
        Me.TextRemarks.BackColor = System.Drawing.Color.White
        Me.TextRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextRemarks.Location = New System.Drawing.Point(682, 84)
        Me.TextRemarks.Multiline = True
        Me.TextRemarks.Name = "TextRemarks"
        Me.TextRemarks.Size = New System.Drawing.Size(294, 29)
        Me.TextRemarks.TabIndex = ColWithImg
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(152, 85)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(187, 23)
        Me.CmbState.TabIndex = COLAMOUNT
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode.Enabled = False
        Me.txtStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateCode.Location = New System.Drawing.Point(114, 86)
        Me.txtStateCode.MaxLength = 50
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(35, 21)
        Me.txtStateCode.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(621, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Remarks"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(427, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(COLAMOUNT, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(99, 49)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(COLAMOUNT, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(99, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(COLAMOUNT, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "*"
        '
        'TextEnqNo
        '
        Me.TextEnqNo.BackColor = System.Drawing.Color.White
        Me.TextEnqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEnqNo.Location = New System.Drawing.Point(1057, 5)
        Me.TextEnqNo.Name = "TextEnqNo"
        Me.TextEnqNo.Size = New System.Drawing.Size(81, 21)
        Me.TextEnqNo.TabIndex = 0
        '
        'TextQuotationNo
        '
        Me.TextQuotationNo.BackColor = System.Drawing.Color.White
        Me.TextQuotationNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextQuotationNo.Location = New System.Drawing.Point(760, 5)
        Me.TextQuotationNo.Name = "TextQuotationNo"
        Me.TextQuotationNo.Size = New System.Drawing.Size(83, 21)
        Me.TextQuotationNo.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(980, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Enquiry No"
        '
        'txtCustomerName
        '
        Me.txtCustomerName.BackColor = System.Drawing.Color.White
        Me.txtCustomerName.Enabled = False
        Me.txtCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustomerName.Location = New System.Drawing.Point(113, 31)
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.ReadOnly = True
        Me.txtCustomerName.Size = New System.Drawing.Size(226, 21)
        Me.txtCustomerName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(679, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Quotation No"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(COLExPer, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer"
        '
        'EnqDate
        '
        Me.EnqDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.EnqDate.Location = New System.Drawing.Point(1149, 5)
        Me.EnqDate.Name = "EnqDate"
        Me.EnqDate.Size = New System.Drawing.Size(86, 21)
        Me.EnqDate.TabIndex = 0
        '
        'DTDateQuotation
        '
        Me.DTDateQuotation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTDateQuotation.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTDateQuotation.Location = New System.Drawing.Point(890, 5)
        Me.DTDateQuotation.Name = "DTDateQuotation"
        Me.DTDateQuotation.Size = New System.Drawing.Size(86, 21)
        Me.DTDateQuotation.TabIndex = 0
        '
        'ButtonLoadAll
        '
        Me.ButtonLoadAll.Enabled = False
        Me.ButtonLoadAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoadAll.Location = New System.Drawing.Point(469, 280)
        Me.ButtonLoadAll.Name = "ButtonLoadAll"
        Me.ButtonLoadAll.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLoadAll.TabIndex = 0
        Me.ButtonLoadAll.Text = "Load All"
        Me.ButtonLoadAll.UseVisualStyleBackColor = True
        Me.ButtonLoadAll.Visible = False
        '
        'TextEmailId
        '
        Me.TextEmailId.BackColor = System.Drawing.Color.White
        Me.TextEmailId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEmailId.Location = New System.Drawing.Point(1057, 58)
        Me.TextEmailId.Name = "TextEmailId"
        Me.TextEmailId.Size = New System.Drawing.Size(180, 21)
        Me.TextEmailId.TabIndex = COLExPer
        '
        'TextPhoneNo
        '
        Me.TextPhoneNo.BackColor = System.Drawing.Color.White
        Me.TextPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextPhoneNo.Location = New System.Drawing.Point(114, 58)
        Me.TextPhoneNo.Name = "TextPhoneNo"
        Me.TextPhoneNo.Size = New System.Drawing.Size(104, 21)
        Me.TextPhoneNo.TabIndex = 5
        '
        'TextMobileNo
        '
        Me.TextMobileNo.BackColor = System.Drawing.Color.White
        Me.TextMobileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextMobileNo.Location = New System.Drawing.Point(223, 58)
        Me.TextMobileNo.Name = "TextMobileNo"
        Me.TextMobileNo.Size = New System.Drawing.Size(116, 21)
        Me.TextMobileNo.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(993, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "EMail ID"
        '
        'TextAdd2
        '
        Me.TextAdd2.BackColor = System.Drawing.Color.White
        Me.TextAdd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAdd2.Location = New System.Drawing.Point(1057, 31)
        Me.TextAdd2.Name = "TextAdd2"
        Me.TextAdd2.Size = New System.Drawing.Size(180, 21)
        Me.TextAdd2.TabIndex = 4
        '
        'TextCountry
        '
        Me.TextCountry.BackColor = System.Drawing.Color.White
        Me.TextCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCountry.Location = New System.Drawing.Point(849, 59)
        Me.TextCountry.Name = "TextCountry"
        Me.TextCountry.Size = New System.Drawing.Size(127, 21)
        Me.TextCountry.TabIndex = 9
        '
        'TextPinCon
        '
        Me.TextPinCon.BackColor = System.Drawing.Color.White
        Me.TextPinCon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextPinCon.Location = New System.Drawing.Point(760, 59)
        Me.TextPinCon.Name = "TextPinCon"
        Me.TextPinCon.Size = New System.Drawing.Size(83, 21)
        Me.TextPinCon.TabIndex = 8
        '
        'TextAdd1
        '
        Me.TextAdd1.BackColor = System.Drawing.Color.White
        Me.TextAdd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextAdd1.Location = New System.Drawing.Point(760, 31)
        Me.TextAdd1.Name = "TextAdd1"
        Me.TextAdd1.Size = New System.Drawing.Size(216, 21)
        Me.TextAdd1.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(COLExPer, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Phone/Mobile No"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(986, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Address 2"
        '
        'TextCity
        '
        Me.TextCity.BackColor = System.Drawing.Color.White
        Me.TextCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextCity.Location = New System.Drawing.Point(438, 58)
        Me.TextCity.Name = "TextCity"
        Me.TextCity.Size = New System.Drawing.Size(211, 21)
        Me.TextCity.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(662, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(96, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Pincode/Country"
        '
        'TextConectPerson
        '
        Me.TextConectPerson.BackColor = System.Drawing.Color.White
        Me.TextConectPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextConectPerson.Location = New System.Drawing.Point(439, 31)
        Me.TextConectPerson.Name = "TextConectPerson"
        Me.TextConectPerson.Size = New System.Drawing.Size(207, 21)
        Me.TextConectPerson.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(697, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Address 1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(410, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(26, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "City"
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranch.Location = New System.Drawing.Point(438, 5)
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.ReadOnly = True
        Me.TextBoxBranch.Size = New System.Drawing.Size(211, 21)
        Me.TextBoxBranch.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(341, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Contact Person"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(114, 5)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(225, 21)
        Me.TextBoxCompany.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(856, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Date"
        '
        'LabelBranch
        '
        Me.LabelBranch.AutoSize = True
        Me.LabelBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBranch.Location = New System.Drawing.Point(390, 8)
        Me.LabelBranch.Name = "LabelBranch"
        Me.LabelBranch.Size = New System.Drawing.Size(46, 15)
        Me.LabelBranch.TabIndex = 0
        Me.LabelBranch.Text = "Branch"
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompany.Location = New System.Drawing.Point(COLExPer, 8)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(59, 15)
        Me.LabelCompany.TabIndex = 0
        Me.LabelCompany.Text = "Company"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(1043, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(COLAMOUNT, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "*"
        '
        'PanelFooter
        '
        Me.PanelFooter.BackColor = System.Drawing.Color.Transparent
        Me.PanelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelFooter.Controls.Add(Me.txtProduct)
        Me.PanelFooter.Controls.Add(Me.btnLoad)
        Me.PanelFooter.Controls.Add(Me.lblProduct)
        Me.PanelFooter.Controls.Add(Me.txtCategory)
        Me.PanelFooter.Controls.Add(Me.lblCategory)
        Me.PanelFooter.Location = New System.Drawing.Point(0, 534)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(1243, 41)
        Me.PanelFooter.TabIndex = 0
        '
        'txtProduct
        '
        Me.txtProduct.BackColor = System.Drawing.SystemColors.Window
        Me.txtProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduct.Location = New System.Drawing.Point(658, 6)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Size = New System.Drawing.Size(230, 21)
        Me.txtProduct.TabIndex = 40
        Me.txtProduct.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLoad.Enabled = False
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoad.Location = New System.Drawing.Point(915, 18)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(22, 14)
        Me.btnLoad.TabIndex = 6
        Me.btnLoad.Text = "Load All"
        Me.btnLoad.UseVisualStyleBackColor = False
        Me.btnLoad.Visible = False
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProduct.Location = New System.Drawing.Point(607, 9)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(49, 15)
        Me.lblProduct.TabIndex = 42
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Visible = False
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategory.Location = New System.Drawing.Point(404, 6)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(191, 21)
        Me.txtCategory.TabIndex = 39
        Me.txtCategory.Visible = False
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Location = New System.Drawing.Point(347, 9)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(55, 15)
        Me.lblCategory.TabIndex = 41
        Me.lblCategory.Text = "Category"
        Me.lblCategory.Visible = False
        '
        'FormEnquiryQuotation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 575)
        Me.Controls.Add(Me.PanelBody)
        Me.KeyPreview = True
        Me.Name = "FormEnquiryQuotation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CRM->Quotation"
        Me.PanelBody.ResumeLayout(False)
        Me.Panelheader.ResumeLayout(False)
        Me.Panelheader.PerformLayout()
        Me.PanelBdy.ResumeLayout(False)
        Me.PanelBdy.PerformLayout()
        Me.PanelImage.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAddDelete.ResumeLayout(False)
        CType(Me.griddetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelbodyheader.ResumeLayout(False)
        Me.Panelbodyheader.PerformLayout()
        Me.PanelFooter.ResumeLayout(False)
        Me.PanelFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
