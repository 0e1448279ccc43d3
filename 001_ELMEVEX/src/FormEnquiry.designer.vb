Namespace ELMEVEX
Partial Class FormEnquiry
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEnquiry))
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.GroupBoxAddDelete = New System.Windows.Forms.GroupBox
        Me.ButtonAddRow = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonDeleteRow = New System.Windows.Forms.Button
        Me.Panelheader = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Labelheader = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.PanelBdy = New System.Windows.Forms.Panel
        Me.PanelImage = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxlogo = New System.Windows.Forms.PictureBox
        Me.Lbproductname = New System.Windows.Forms.Label
        Me.cbFileType = New System.Windows.Forms.ComboBox
        Me.btnDownload = New System.Windows.Forms.Button
        Me.btnUpload = New System.Windows.Forms.Button
        Me.lblFileType = New System.Windows.Forms.Label
        Me.griddetails = New AxFPUSpreadADO.AxfpSpread
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTotAmount = New System.Windows.Forms.TextBox
        Me.Panelbodyheader = New System.Windows.Forms.Panel
        Me.RbExiting = New System.Windows.Forms.RadioButton
        Me.Rbnew = New System.Windows.Forms.RadioButton
        Me.LbCutomerType = New System.Windows.Forms.Label
        Me.TxtRepeetenquiryno = New System.Windows.Forms.TextBox
        Me.Lbrepeeteno = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.CmbState = New System.Windows.Forms.ComboBox
        Me.txtStateCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnColdCall = New System.Windows.Forms.Button
        Me.txtEnqNO = New System.Windows.Forms.TextBox
        Me.TextboxName = New System.Windows.Forms.TextBox
        Me.lblEnqNo = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePickerBDate = New System.Windows.Forms.DateTimePicker
        Me.ButtonLoadAll = New System.Windows.Forms.Button
        Me.TextBoxAreaCode = New System.Windows.Forms.TextBox
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxCountry = New System.Windows.Forms.TextBox
        Me.TextBoxEmailId = New System.Windows.Forms.TextBox
        Me.TextBoxCity = New System.Windows.Forms.TextBox
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtMobile = New System.Windows.Forms.TextBox
        Me.TextBoxPhone = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBoxBranch = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelBranch = New System.Windows.Forms.Label
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.PanelFooter = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtProduct = New System.Windows.Forms.TextBox
        Me.btnLoad = New System.Windows.Forms.Button
        Me.lblProduct = New System.Windows.Forms.Label
        Me.Lblcon = New System.Windows.Forms.Label
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxAddDelete.SuspendLayout()
        Me.Panelheader.SuspendLayout()
        Me.PanelBdy.SuspendLayout()
        Me.PanelImage.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.griddetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panelbodyheader.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.LightBlue
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDelete)
        Me.PanelBody.Controls.Add(Me.Panelheader)
        Me.PanelBody.Controls.Add(Me.PanelBdy)
        Me.PanelBody.Controls.Add(Me.Panelbodyheader)
        Me.PanelBody.Controls.Add(Me.PanelFooter)
        Me.PanelBody.Location = New System.Drawing.Point(1, 0)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1022, 579)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxAddDelete
        '
        Me.GroupBoxAddDelete.BackColor = System.Drawing.Color.White
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonAddRow)
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonDeleteRow)
        Me.GroupBoxAddDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDelete.Location = New System.Drawing.Point(8, 452)
        Me.GroupBoxAddDelete.Name = "GroupBoxAddDelete"
        Me.GroupBoxAddDelete.Size = New System.Drawing.Size(57, 33)
        Me.GroupBoxAddDelete.TabIndex = 4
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
        Me.Panelheader.Size = New System.Drawing.Size(1022, 41)
        Me.Panelheader.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(911, 3)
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
        Me.Button4.Location = New System.Drawing.Point(940, 3)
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
        Me.Labelheader.Location = New System.Drawing.Point(834, 5)
        Me.Labelheader.Name = "Labelheader"
        Me.Labelheader.Size = New System.Drawing.Size(75, 24)
        Me.Labelheader.TabIndex = 0
        Me.Labelheader.Text = "Enquiry"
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
        Me.tbrGeneral.Size = New System.Drawing.Size(1020, 42)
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
        Me.PanelBdy.Controls.Add(Me.cbFileType)
        Me.PanelBdy.Controls.Add(Me.btnDownload)
        Me.PanelBdy.Controls.Add(Me.btnUpload)
        Me.PanelBdy.Controls.Add(Me.lblFileType)
        Me.PanelBdy.Controls.Add(Me.griddetails)
        Me.PanelBdy.Controls.Add(Me.txtRemarks)
        Me.PanelBdy.Controls.Add(Me.Label14)
        Me.PanelBdy.Controls.Add(Me.Label9)
        Me.PanelBdy.Controls.Add(Me.txtTotAmount)
        Me.PanelBdy.Location = New System.Drawing.Point(0, 178)
        Me.PanelBdy.Name = "PanelBdy"
        Me.PanelBdy.Size = New System.Drawing.Size(1022, 355)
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
        Me.PanelImage.Location = New System.Drawing.Point(304, 36)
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
        'cbFileType
        '
        Me.cbFileType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFileType.FormattingEnabled = True
        Me.cbFileType.Items.AddRange(New Object() {"Select File Type", "Joint Photographic Experts Group (*. JPG)|*.jpg", "Microsoft Word (*. docx)|*.docx", "Microsoft Word (*. doc)|*.doc", "PNG File (*. png)|*.png", "Microsoft Excel (*. xlsx)|*.xlsx", "Microsoft Excel (*. xls)|*.xls"})
        Me.cbFileType.Location = New System.Drawing.Point(431, 321)
        Me.cbFileType.Name = "cbFileType"
        Me.cbFileType.Size = New System.Drawing.Size(257, 21)
        Me.cbFileType.TabIndex = 24
        Me.cbFileType.Visible = False
        '
        'btnDownload
        '
        Me.btnDownload.Location = New System.Drawing.Point(785, 319)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(75, 23)
        Me.btnDownload.TabIndex = 23
        Me.btnDownload.Text = "Download"
        Me.btnDownload.UseVisualStyleBackColor = True
        Me.btnDownload.Visible = False
        '
        'btnUpload
        '
        Me.btnUpload.Location = New System.Drawing.Point(703, 319)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(75, 23)
        Me.btnUpload.TabIndex = 22
        Me.btnUpload.Text = "Upload"
        Me.btnUpload.UseVisualStyleBackColor = True
        Me.btnUpload.Visible = False
        '
        'lblFileType
        '
        Me.lblFileType.AutoSize = True
        Me.lblFileType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileType.Location = New System.Drawing.Point(350, 323)
        Me.lblFileType.Name = "lblFileType"
        Me.lblFileType.Size = New System.Drawing.Size(65, 15)
        Me.lblFileType.TabIndex = 21
        Me.lblFileType.Text = "File Type"
        Me.lblFileType.Visible = False
        '
        'griddetails
        '
        Me.griddetails.DataSource = Nothing
        Me.griddetails.Location = New System.Drawing.Point(7, 6)
        Me.griddetails.Name = "griddetails"
        Me.griddetails.OcxState = CType(resources.GetObject("griddetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.griddetails.Size = New System.Drawing.Size(1006, 266)
        Me.griddetails.TabIndex = 3
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(136, 274)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(676, 36)
        Me.txtRemarks.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(818, 279)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Total Amount"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(73, 281)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Remarks"
        '
        'txtTotAmount
        '
        Me.txtTotAmount.BackColor = System.Drawing.Color.White
        Me.txtTotAmount.Enabled = False
        Me.txtTotAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmount.Location = New System.Drawing.Point(910, 280)
        Me.txtTotAmount.Name = "txtTotAmount"
        Me.txtTotAmount.Size = New System.Drawing.Size(103, 21)
        Me.txtTotAmount.TabIndex = 0
        Me.txtTotAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panelbodyheader
        '
        Me.Panelbodyheader.BackColor = System.Drawing.Color.White
        Me.Panelbodyheader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelbodyheader.Controls.Add(Me.RbExiting)
        Me.Panelbodyheader.Controls.Add(Me.Rbnew)
        Me.Panelbodyheader.Controls.Add(Me.LbCutomerType)
        Me.Panelbodyheader.Controls.Add(Me.TxtRepeetenquiryno)
        Me.Panelbodyheader.Controls.Add(Me.Lbrepeeteno)
        Me.Panelbodyheader.Controls.Add(Me.lblState)
        Me.Panelbodyheader.Controls.Add(Me.CmbState)
        Me.Panelbodyheader.Controls.Add(Me.txtStateCode)
        Me.Panelbodyheader.Controls.Add(Me.Label2)
        Me.Panelbodyheader.Controls.Add(Me.btnColdCall)
        Me.Panelbodyheader.Controls.Add(Me.txtEnqNO)
        Me.Panelbodyheader.Controls.Add(Me.TextboxName)
        Me.Panelbodyheader.Controls.Add(Me.lblEnqNo)
        Me.Panelbodyheader.Controls.Add(Me.Label1)
        Me.Panelbodyheader.Controls.Add(Me.DateTimePickerBDate)
        Me.Panelbodyheader.Controls.Add(Me.ButtonLoadAll)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxAreaCode)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxAddress1)
        Me.Panelbodyheader.Controls.Add(Me.Label8)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxCountry)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxEmailId)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxCity)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxAddress2)
        Me.Panelbodyheader.Controls.Add(Me.Label12)
        Me.Panelbodyheader.Controls.Add(Me.TxtMobile)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxPhone)
        Me.Panelbodyheader.Controls.Add(Me.Label13)
        Me.Panelbodyheader.Controls.Add(Me.Label7)
        Me.Panelbodyheader.Controls.Add(Me.Label10)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxContactPerson)
        Me.Panelbodyheader.Controls.Add(Me.Label6)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxBranch)
        Me.Panelbodyheader.Controls.Add(Me.Label3)
        Me.Panelbodyheader.Controls.Add(Me.TextBoxCompany)
        Me.Panelbodyheader.Controls.Add(Me.Label5)
        Me.Panelbodyheader.Controls.Add(Me.LabelBranch)
        Me.Panelbodyheader.Controls.Add(Me.LabelCompany)
        Me.Panelbodyheader.Controls.Add(Me.Label11)
        Me.Panelbodyheader.Controls.Add(Me.Label15)
        Me.Panelbodyheader.Location = New System.Drawing.Point(0, 40)
        Me.Panelbodyheader.Name = "Panelbodyheader"
        Me.Panelbodyheader.Size = New System.Drawing.Size(1022, 139)
        Me.Panelbodyheader.TabIndex = 2
        '
        'RbExiting
        '
        Me.RbExiting.AutoSize = True
        Me.RbExiting.Checked = True
        Me.RbExiting.Location = New System.Drawing.Point(516, 35)
        Me.RbExiting.Name = "RbExiting"
        Me.RbExiting.Size = New System.Drawing.Size(61, 17)
        Me.RbExiting.TabIndex = 110
        Me.RbExiting.TabStop = True
        Me.RbExiting.Text = "Existing"
        Me.RbExiting.UseVisualStyleBackColor = True
        '
        'Rbnew
        '
        Me.Rbnew.AutoSize = True
        Me.Rbnew.Location = New System.Drawing.Point(464, 34)
        Me.Rbnew.Name = "Rbnew"
        Me.Rbnew.Size = New System.Drawing.Size(47, 17)
        Me.Rbnew.TabIndex = 109
        Me.Rbnew.TabStop = True
        Me.Rbnew.Text = "New"
        Me.Rbnew.UseVisualStyleBackColor = True
        '
        'LbCutomerType
        '
        Me.LbCutomerType.AutoSize = True
        Me.LbCutomerType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbCutomerType.Location = New System.Drawing.Point(366, 35)
        Me.LbCutomerType.Name = "LbCutomerType"
        Me.LbCutomerType.Size = New System.Drawing.Size(89, 15)
        Me.LbCutomerType.TabIndex = 108
        Me.LbCutomerType.Text = "Customer Type"
        '
        'TxtRepeetenquiryno
        '
        Me.TxtRepeetenquiryno.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRepeetenquiryno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRepeetenquiryno.Location = New System.Drawing.Point(785, 113)
        Me.TxtRepeetenquiryno.Name = "TxtRepeetenquiryno"
        Me.TxtRepeetenquiryno.Size = New System.Drawing.Size(231, 21)
        Me.TxtRepeetenquiryno.TabIndex = 107
        '
        'Lbrepeeteno
        '
        Me.Lbrepeeteno.AutoSize = True
        Me.Lbrepeeteno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbrepeeteno.Location = New System.Drawing.Point(691, 116)
        Me.Lbrepeeteno.Name = "Lbrepeeteno"
        Me.Lbrepeeteno.Size = New System.Drawing.Size(91, 15)
        Me.Lbrepeeteno.TabIndex = 106
        Me.Lbrepeeteno.Text = "Repeat Enquiry"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblState.Location = New System.Drawing.Point(29, 86)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(35, 15)
        Me.lblState.TabIndex = 105
        Me.lblState.Text = "State"
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(115, 83)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(246, 23)
        Me.CmbState.TabIndex = 104
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode.Enabled = False
        Me.txtStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStateCode.Location = New System.Drawing.Point(76, 83)
        Me.txtStateCode.MaxLength = 50
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(35, 21)
        Me.txtStateCode.TabIndex = 103
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(64, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "*"
        '
        'btnColdCall
        '
        Me.btnColdCall.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnColdCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColdCall.Location = New System.Drawing.Point(369, 7)
        Me.btnColdCall.Name = "btnColdCall"
        Me.btnColdCall.Size = New System.Drawing.Size(27, 22)
        Me.btnColdCall.TabIndex = 6
        Me.btnColdCall.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnColdCall, "Cold Call Customer")
        Me.btnColdCall.UseVisualStyleBackColor = False
        Me.btnColdCall.Visible = False
        '
        'txtEnqNO
        '
        Me.txtEnqNO.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnqNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnqNO.Location = New System.Drawing.Point(787, 4)
        Me.txtEnqNO.Name = "txtEnqNO"
        Me.txtEnqNO.Size = New System.Drawing.Size(94, 21)
        Me.txtEnqNO.TabIndex = 1
        '
        'TextboxName
        '
        Me.TextboxName.BackColor = System.Drawing.Color.White
        Me.TextboxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxName.Location = New System.Drawing.Point(77, 32)
        Me.TextboxName.Name = "TextboxName"
        Me.TextboxName.Size = New System.Drawing.Size(283, 21)
        Me.TextboxName.TabIndex = 3
        '
        'lblEnqNo
        '
        Me.lblEnqNo.AutoSize = True
        Me.lblEnqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnqNo.Location = New System.Drawing.Point(713, 7)
        Me.lblEnqNo.Name = "lblEnqNo"
        Me.lblEnqNo.Size = New System.Drawing.Size(67, 15)
        Me.lblEnqNo.TabIndex = 0
        Me.lblEnqNo.Text = "Enquiry No"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Customer"
        '
        'DateTimePickerBDate
        '
        Me.DateTimePickerBDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerBDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBDate.Location = New System.Drawing.Point(917, 4)
        Me.DateTimePickerBDate.Name = "DateTimePickerBDate"
        Me.DateTimePickerBDate.Size = New System.Drawing.Size(91, 21)
        Me.DateTimePickerBDate.TabIndex = 2
        '
        'ButtonLoadAll
        '
        Me.ButtonLoadAll.Enabled = False
        Me.ButtonLoadAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoadAll.Location = New System.Drawing.Point(469, 280)
        Me.ButtonLoadAll.Name = "ButtonLoadAll"
        Me.ButtonLoadAll.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLoadAll.TabIndex = 4
        Me.ButtonLoadAll.Text = "Load All"
        Me.ButtonLoadAll.UseVisualStyleBackColor = True
        Me.ButtonLoadAll.Visible = False
        '
        'TextBoxAreaCode
        '
        Me.TextBoxAreaCode.BackColor = System.Drawing.Color.White
        Me.TextBoxAreaCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAreaCode.Location = New System.Drawing.Point(465, 113)
        Me.TextBoxAreaCode.Name = "TextBoxAreaCode"
        Me.TextBoxAreaCode.Size = New System.Drawing.Size(88, 21)
        Me.TextBoxAreaCode.TabIndex = 10
        '
        'TextBoxAddress1
        '
        Me.TextBoxAddress1.BackColor = System.Drawing.Color.White
        Me.TextBoxAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress1.Location = New System.Drawing.Point(77, 57)
        Me.TextBoxAddress1.Name = "TextBoxAddress1"
        Me.TextBoxAddress1.Size = New System.Drawing.Size(284, 21)
        Me.TextBoxAddress1.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(369, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Pincode/Country"
        '
        'TextBoxCountry
        '
        Me.TextBoxCountry.BackColor = System.Drawing.Color.White
        Me.TextBoxCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCountry.Location = New System.Drawing.Point(558, 113)
        Me.TextBoxCountry.Name = "TextBoxCountry"
        Me.TextBoxCountry.Size = New System.Drawing.Size(124, 21)
        Me.TextBoxCountry.TabIndex = 11
        '
        'TextBoxEmailId
        '
        Me.TextBoxEmailId.BackColor = System.Drawing.Color.White
        Me.TextBoxEmailId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEmailId.Location = New System.Drawing.Point(785, 87)
        Me.TextBoxEmailId.Name = "TextBoxEmailId"
        Me.TextBoxEmailId.Size = New System.Drawing.Size(231, 21)
        Me.TextBoxEmailId.TabIndex = 12
        '
        'TextBoxCity
        '
        Me.TextBoxCity.BackColor = System.Drawing.Color.White
        Me.TextBoxCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCity.Location = New System.Drawing.Point(785, 57)
        Me.TextBoxCity.Name = "TextBoxCity"
        Me.TextBoxCity.Size = New System.Drawing.Size(231, 21)
        Me.TextBoxCity.TabIndex = 9
        '
        'TextBoxAddress2
        '
        Me.TextBoxAddress2.BackColor = System.Drawing.Color.White
        Me.TextBoxAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAddress2.Location = New System.Drawing.Point(465, 85)
        Me.TextBoxAddress2.Name = "TextBoxAddress2"
        Me.TextBoxAddress2.Size = New System.Drawing.Size(214, 21)
        Me.TextBoxAddress2.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(727, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Email ID"
        '
        'TxtMobile
        '
        Me.TxtMobile.BackColor = System.Drawing.Color.White
        Me.TxtMobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMobile.Location = New System.Drawing.Point(897, 30)
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(117, 21)
        Me.TxtMobile.TabIndex = 6
        '
        'TextBoxPhone
        '
        Me.TextBoxPhone.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPhone.Location = New System.Drawing.Point(786, 30)
        Me.TextBoxPhone.Name = "TextBoxPhone"
        Me.TextBoxPhone.Size = New System.Drawing.Size(108, 21)
        Me.TextBoxPhone.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(755, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "City"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Address 1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(400, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 15)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Address 2"
        '
        'TextBoxContactPerson
        '
        Me.TextBoxContactPerson.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxContactPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxContactPerson.Location = New System.Drawing.Point(465, 57)
        Me.TextBoxContactPerson.Name = "TextBoxContactPerson"
        Me.TextBoxContactPerson.Size = New System.Drawing.Size(215, 21)
        Me.TextBoxContactPerson.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(695, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Phone /Mobile"
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranch.Location = New System.Drawing.Point(465, 6)
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.ReadOnly = True
        Me.TextBoxBranch.Size = New System.Drawing.Size(207, 21)
        Me.TextBoxBranch.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(365, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Contact Person"
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(77, 6)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(283, 21)
        Me.TextBoxCompany.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(883, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Date"
        '
        'LabelBranch
        '
        Me.LabelBranch.AutoSize = True
        Me.LabelBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBranch.Location = New System.Drawing.Point(408, 9)
        Me.LabelBranch.Name = "LabelBranch"
        Me.LabelBranch.Size = New System.Drawing.Size(46, 15)
        Me.LabelBranch.TabIndex = 0
        Me.LabelBranch.Text = "Branch"
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompany.Location = New System.Drawing.Point(9, 9)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(59, 15)
        Me.LabelCompany.TabIndex = 0
        Me.LabelCompany.Text = "Company"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(452, 54)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 13)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(775, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 13)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "*"
        '
        'PanelFooter
        '
        Me.PanelFooter.BackColor = System.Drawing.Color.Transparent
        Me.PanelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelFooter.Controls.Add(Me.Label18)
        Me.PanelFooter.Controls.Add(Me.txtProduct)
        Me.PanelFooter.Controls.Add(Me.btnLoad)
        Me.PanelFooter.Controls.Add(Me.lblProduct)
        Me.PanelFooter.Controls.Add(Me.Lblcon)
        Me.PanelFooter.Controls.Add(Me.txtCategory)
        Me.PanelFooter.Controls.Add(Me.lblCategory)
        Me.PanelFooter.Location = New System.Drawing.Point(0, 539)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Size = New System.Drawing.Size(1022, 40)
        Me.PanelFooter.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(0, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(524, 17)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "* Press F1 to view the Product Image in Item Code  or  Product Description Column" & "  "
        '
        'txtProduct
        '
        Me.txtProduct.BackColor = System.Drawing.SystemColors.Window
        Me.txtProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProduct.Location = New System.Drawing.Point(992, 6)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Size = New System.Drawing.Size(21, 21)
        Me.txtProduct.TabIndex = 40
        Me.txtProduct.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLoad.Enabled = False
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoad.Location = New System.Drawing.Point(964, 22)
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
        Me.lblProduct.Location = New System.Drawing.Point(937, 6)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(49, 15)
        Me.lblProduct.TabIndex = 42
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Visible = False
        '
        'Lblcon
        '
        Me.Lblcon.AutoSize = True
        Me.Lblcon.Font = New System.Drawing.Font("Calisto MT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblcon.ForeColor = System.Drawing.Color.Red
        Me.Lblcon.Location = New System.Drawing.Point(604, 7)
        Me.Lblcon.Name = "Lblcon"
        Me.Lblcon.Size = New System.Drawing.Size(336, 22)
        Me.Lblcon.TabIndex = 0
        Me.Lblcon.Text = "Quotation made, can't edit or  delete."
        Me.Lblcon.Visible = False
        '
        'txtCategory
        '
        Me.txtCategory.BackColor = System.Drawing.SystemColors.Window
        Me.txtCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategory.Location = New System.Drawing.Point(669, 6)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(66, 21)
        Me.txtCategory.TabIndex = 39
        Me.txtCategory.Visible = False
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Location = New System.Drawing.Point(612, 9)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(55, 15)
        Me.lblCategory.TabIndex = 41
        Me.lblCategory.Text = "Category"
        Me.lblCategory.Visible = False
        '
        'FormEnquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 579)
        Me.Controls.Add(Me.PanelBody)
        Me.KeyPreview = True
        Me.Name = "FormEnquiry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CRM->Enquiry"
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxAddDelete.ResumeLayout(False)
        Me.Panelheader.ResumeLayout(False)
        Me.Panelheader.PerformLayout()
        Me.PanelBdy.ResumeLayout(False)
        Me.PanelBdy.PerformLayout()
        Me.PanelImage.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.griddetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panelbodyheader.ResumeLayout(False)
        Me.Panelbodyheader.PerformLayout()
        Me.PanelFooter.ResumeLayout(False)
        Me.PanelFooter.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
