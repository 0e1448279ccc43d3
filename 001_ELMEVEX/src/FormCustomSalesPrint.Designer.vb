Namespace ELMEVEX
Partial Class FormCustomSalesPrint
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCustomSalesPrint))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.panelMail = New System.Windows.Forms.Panel()
        Me.txtAttach = New System.Windows.Forms.TextBox()
        Me.BtnAttach = New System.Windows.Forms.Button()
        Me.lblAttacheCancel = New System.Windows.Forms.Label()
        Me.lblRefAttach = New System.Windows.Forms.Label()
        Me.CheckBoxAddSignature = New System.Windows.Forms.CheckBox()
        Me.panelMessage = New System.Windows.Forms.Panel()
        Me.pictureBox4 = New System.Windows.Forms.PictureBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.label8 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.textBoxCC = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.labelError = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.pictureBox3 = New System.Windows.Forms.PictureBox()
        Me.button1 = New System.Windows.Forms.Button()
        Me.buttonSend = New System.Windows.Forms.Button()
        Me.radioButtonExcel = New System.Windows.Forms.RadioButton()
        Me.pictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.radioButtonPdf = New System.Windows.Forms.RadioButton()
        Me.label5 = New System.Windows.Forms.Label()
        Me.textBoxBody = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.textBoxSubject = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.textBoxTo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.textBoxFrom = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.GrdDetails = New AxFPSpreadADO.AxfpSpread()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CmbPrintFormat = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ButtonExportPdf = New System.Windows.Forms.Button()
        Me.ButtonEmail = New System.Windows.Forms.Button()
        Me.LabelDateType = New System.Windows.Forms.Label()
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.AxfpSpread5 = New AxFPSpreadADO.AxfpSpread()
        Me.AxfpSpread2 = New AxFPSpreadADO.AxfpSpread()
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread()
        Me.AxfpSpread1 = New AxFPSpreadADO.AxfpSpread()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelMail.SuspendLayout()
        Me.panelMessage.SuspendLayout()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.AxfpSpread5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxfpSpread1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelFooter.Location = New System.Drawing.Point(0, 546)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1101, 34)
        Me.panelFooter.TabIndex = 1
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1101, 34)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelCaption.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(0, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1099, 32)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Sales Bill Custom Print"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.Panel1)
        Me.PanelBody.Controls.Add(Me.Panel2)
        Me.PanelBody.Location = New System.Drawing.Point(0, 34)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1102, 512)
        Me.PanelBody.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.panelMail)
        Me.Panel1.Controls.Add(Me.GrdDetails)
        Me.Panel1.Location = New System.Drawing.Point(-1, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1102, 442)
        Me.Panel1.TabIndex = 0
        '
        'panelMail
        '
        Me.panelMail.BackColor = System.Drawing.Color.PowderBlue
        Me.panelMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.panelMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMail.Controls.Add(Me.txtAttach)
        Me.panelMail.Controls.Add(Me.BtnAttach)
        Me.panelMail.Controls.Add(Me.lblAttacheCancel)
        Me.panelMail.Controls.Add(Me.lblRefAttach)
        Me.panelMail.Controls.Add(Me.CheckBoxAddSignature)
        Me.panelMail.Controls.Add(Me.panelMessage)
        Me.panelMail.Controls.Add(Me.label9)
        Me.panelMail.Controls.Add(Me.label8)
        Me.panelMail.Controls.Add(Me.label7)
        Me.panelMail.Controls.Add(Me.textBoxCC)
        Me.panelMail.Controls.Add(Me.label6)
        Me.panelMail.Controls.Add(Me.labelError)
        Me.panelMail.Controls.Add(Me.Panel3)
        Me.panelMail.Controls.Add(Me.pictureBox3)
        Me.panelMail.Controls.Add(Me.button1)
        Me.panelMail.Controls.Add(Me.buttonSend)
        Me.panelMail.Controls.Add(Me.radioButtonExcel)
        Me.panelMail.Controls.Add(Me.pictureBox2)
        Me.panelMail.Controls.Add(Me.pictureBox1)
        Me.panelMail.Controls.Add(Me.radioButtonPdf)
        Me.panelMail.Controls.Add(Me.label5)
        Me.panelMail.Controls.Add(Me.textBoxBody)
        Me.panelMail.Controls.Add(Me.label4)
        Me.panelMail.Controls.Add(Me.textBoxSubject)
        Me.panelMail.Controls.Add(Me.label3)
        Me.panelMail.Controls.Add(Me.textBoxTo)
        Me.panelMail.Controls.Add(Me.Label11)
        Me.panelMail.Controls.Add(Me.textBoxFrom)
        Me.panelMail.Controls.Add(Me.Label12)
        Me.panelMail.Controls.Add(Me.lblFrom)
        Me.panelMail.Enabled = False
        Me.panelMail.Location = New System.Drawing.Point(149, -10)
        Me.panelMail.Name = "panelMail"
        Me.panelMail.Size = New System.Drawing.Size(803, 446)
        Me.panelMail.TabIndex = 18
        Me.panelMail.Visible = False
        '
        'txtAttach
        '
        Me.txtAttach.Enabled = False
        Me.txtAttach.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAttach.Location = New System.Drawing.Point(135, 305)
        Me.txtAttach.Name = "txtAttach"
        Me.txtAttach.Size = New System.Drawing.Size(556, 25)
        Me.txtAttach.TabIndex = 30
        '
        'BtnAttach
        '
        Me.BtnAttach.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAttach.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAttach.Location = New System.Drawing.Point(697, 304)
        Me.BtnAttach.Name = "BtnAttach"
        Me.BtnAttach.Size = New System.Drawing.Size(26, 26)
        Me.BtnAttach.TabIndex = 31
        Me.BtnAttach.Text = "..."
        Me.BtnAttach.UseVisualStyleBackColor = True
        '
        'lblAttacheCancel
        '
        Me.lblAttacheCancel.AutoSize = True
        Me.lblAttacheCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAttacheCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttacheCancel.ForeColor = System.Drawing.Color.Red
        Me.lblAttacheCancel.Location = New System.Drawing.Point(725, 306)
        Me.lblAttacheCancel.Name = "lblAttacheCancel"
        Me.lblAttacheCancel.Size = New System.Drawing.Size(20, 21)
        Me.lblAttacheCancel.TabIndex = 33
        Me.lblAttacheCancel.Text = "X"
        '
        'lblRefAttach
        '
        Me.lblRefAttach.AutoSize = True
        Me.lblRefAttach.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefAttach.Location = New System.Drawing.Point(3, 306)
        Me.lblRefAttach.Name = "lblRefAttach"
        Me.lblRefAttach.Size = New System.Drawing.Size(120, 21)
        Me.lblRefAttach.TabIndex = 32
        Me.lblRefAttach.Text = "Ref. Attachment"
        '
        'CheckBoxAddSignature
        '
        Me.CheckBoxAddSignature.AutoSize = True
        Me.CheckBoxAddSignature.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAddSignature.Location = New System.Drawing.Point(570, 376)
        Me.CheckBoxAddSignature.Name = "CheckBoxAddSignature"
        Me.CheckBoxAddSignature.Size = New System.Drawing.Size(123, 24)
        Me.CheckBoxAddSignature.TabIndex = 25
        Me.CheckBoxAddSignature.Text = "Add Signature"
        Me.CheckBoxAddSignature.UseVisualStyleBackColor = True
        Me.CheckBoxAddSignature.Visible = False
        '
        'panelMessage
        '
        Me.panelMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMessage.Controls.Add(Me.pictureBox4)
        Me.panelMessage.Controls.Add(Me.label10)
        Me.panelMessage.Location = New System.Drawing.Point(169, 174)
        Me.panelMessage.Name = "panelMessage"
        Me.panelMessage.Size = New System.Drawing.Size(260, 49)
        Me.panelMessage.TabIndex = 24
        Me.panelMessage.Visible = False
        '
        'pictureBox4
        '
        Me.pictureBox4.Image = CType(resources.GetObject("pictureBox4.Image"), System.Drawing.Image)
        Me.pictureBox4.Location = New System.Drawing.Point(0, 4)
        Me.pictureBox4.Name = "pictureBox4"
        Me.pictureBox4.Size = New System.Drawing.Size(33, 31)
        Me.pictureBox4.TabIndex = 1
        Me.pictureBox4.TabStop = False
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label10.Location = New System.Drawing.Point(39, 10)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(193, 21)
        Me.label10.TabIndex = 0
        Me.label10.Text = "Sending Mail..Please Wait.."
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label9.ForeColor = System.Drawing.Color.Red
        Me.label9.Location = New System.Drawing.Point(72, 70)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(17, 21)
        Me.label9.TabIndex = 23
        Me.label9.Text = "*"
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label8.ForeColor = System.Drawing.Color.Red
        Me.label8.Location = New System.Drawing.Point(86, 171)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(17, 21)
        Me.label8.TabIndex = 22
        Me.label8.Text = "*"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label7.ForeColor = System.Drawing.Color.Red
        Me.label7.Location = New System.Drawing.Point(52, 105)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(17, 21)
        Me.label7.TabIndex = 21
        Me.label7.Text = "*"
        '
        'textBoxCC
        '
        Me.textBoxCC.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxCC.Location = New System.Drawing.Point(134, 137)
        Me.textBoxCC.Name = "textBoxCC"
        Me.textBoxCC.Size = New System.Drawing.Size(612, 29)
        Me.textBoxCC.TabIndex = 2
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.label6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label6.Location = New System.Drawing.Point(24, 140)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(37, 21)
        Me.label6.TabIndex = 20
        Me.label6.Text = "CC :"
        '
        'labelError
        '
        Me.labelError.AutoSize = True
        Me.labelError.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelError.ForeColor = System.Drawing.Color.Red
        Me.labelError.Location = New System.Drawing.Point(484, 403)
        Me.labelError.Name = "labelError"
        Me.labelError.Size = New System.Drawing.Size(209, 30)
        Me.labelError.TabIndex = 19
        Me.labelError.Text = "Mail Not Configured"
        Me.labelError.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Location = New System.Drawing.Point(2, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(796, 3)
        Me.Panel3.TabIndex = 18
        '
        'pictureBox3
        '
        Me.pictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictureBox3.Image = CType(resources.GetObject("pictureBox3.Image"), System.Drawing.Image)
        Me.pictureBox3.Location = New System.Drawing.Point(778, 8)
        Me.pictureBox3.Name = "pictureBox3"
        Me.pictureBox3.Size = New System.Drawing.Size(17, 17)
        Me.pictureBox3.TabIndex = 17
        Me.pictureBox3.TabStop = False
        '
        'button1
        '
        Me.button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.button1.Location = New System.Drawing.Point(330, 393)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(99, 40)
        Me.button1.TabIndex = 16
        Me.button1.Text = "Clear"
        Me.button1.UseVisualStyleBackColor = True
        '
        'buttonSend
        '
        Me.buttonSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.buttonSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonSend.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonSend.Location = New System.Drawing.Point(138, 393)
        Me.buttonSend.Name = "buttonSend"
        Me.buttonSend.Size = New System.Drawing.Size(159, 40)
        Me.buttonSend.TabIndex = 5
        Me.buttonSend.Text = "Send Mail "
        Me.buttonSend.UseVisualStyleBackColor = True
        '
        'radioButtonExcel
        '
        Me.radioButtonExcel.AutoSize = True
        Me.radioButtonExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.radioButtonExcel.Enabled = False
        Me.radioButtonExcel.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButtonExcel.Location = New System.Drawing.Point(245, 354)
        Me.radioButtonExcel.Name = "radioButtonExcel"
        Me.radioButtonExcel.Size = New System.Drawing.Size(52, 19)
        Me.radioButtonExcel.TabIndex = 14
        Me.radioButtonExcel.Text = "Excel"
        Me.radioButtonExcel.UseVisualStyleBackColor = True
        Me.radioButtonExcel.Visible = False
        '
        'pictureBox2
        '
        Me.pictureBox2.Enabled = False
        Me.pictureBox2.Location = New System.Drawing.Point(303, 347)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(22, 27)
        Me.pictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureBox2.TabIndex = 13
        Me.pictureBox2.TabStop = False
        Me.pictureBox2.Visible = False
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(201, 347)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(23, 30)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureBox1.TabIndex = 11
        Me.pictureBox1.TabStop = False
        '
        'radioButtonPdf
        '
        Me.radioButtonPdf.AutoSize = True
        Me.radioButtonPdf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.radioButtonPdf.Checked = True
        Me.radioButtonPdf.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioButtonPdf.Location = New System.Drawing.Point(148, 355)
        Me.radioButtonPdf.Name = "radioButtonPdf"
        Me.radioButtonPdf.Size = New System.Drawing.Size(47, 19)
        Me.radioButtonPdf.TabIndex = 10
        Me.radioButtonPdf.TabStop = True
        Me.radioButtonPdf.Text = "PDF"
        Me.radioButtonPdf.UseVisualStyleBackColor = True
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.Location = New System.Drawing.Point(20, 347)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(104, 21)
        Me.label5.TabIndex = 9
        Me.label5.Text = "Attachments :"
        '
        'textBoxBody
        '
        Me.textBoxBody.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxBody.Location = New System.Drawing.Point(134, 208)
        Me.textBoxBody.Multiline = True
        Me.textBoxBody.Name = "textBoxBody"
        Me.textBoxBody.Size = New System.Drawing.Size(612, 91)
        Me.textBoxBody.TabIndex = 4
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.Location = New System.Drawing.Point(21, 211)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(52, 21)
        Me.label4.TabIndex = 7
        Me.label4.Text = "Body :"
        '
        'textBoxSubject
        '
        Me.textBoxSubject.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxSubject.Location = New System.Drawing.Point(134, 171)
        Me.textBoxSubject.Name = "textBoxSubject"
        Me.textBoxSubject.Size = New System.Drawing.Size(612, 29)
        Me.textBoxSubject.TabIndex = 3
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.Location = New System.Drawing.Point(21, 174)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(68, 21)
        Me.label3.TabIndex = 5
        Me.label3.Text = "Subject :"
        '
        'textBoxTo
        '
        Me.textBoxTo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxTo.Location = New System.Drawing.Point(134, 104)
        Me.textBoxTo.Name = "textBoxTo"
        Me.textBoxTo.Size = New System.Drawing.Size(612, 29)
        Me.textBoxTo.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(24, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 21)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "To :"
        '
        'textBoxFrom
        '
        Me.textBoxFrom.BackColor = System.Drawing.Color.White
        Me.textBoxFrom.Enabled = False
        Me.textBoxFrom.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textBoxFrom.Location = New System.Drawing.Point(134, 68)
        Me.textBoxFrom.Name = "textBoxFrom"
        Me.textBoxFrom.ReadOnly = True
        Me.textBoxFrom.Size = New System.Drawing.Size(612, 29)
        Me.textBoxFrom.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(25, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 21)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "From :"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI Semibold", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(314, 14)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(192, 37)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "Compose Mail"
        '
        'GrdDetails
        '
        Me.GrdDetails.DataSource = Nothing
        Me.GrdDetails.Location = New System.Drawing.Point(1, 1)
        Me.GrdDetails.Name = "GrdDetails"
        Me.GrdDetails.OcxState = CType(resources.GetObject("GrdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdDetails.Size = New System.Drawing.Size(1096, 439)
        Me.GrdDetails.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CmbPrintFormat)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.ButtonExportPdf)
        Me.Panel2.Controls.Add(Me.ButtonEmail)
        Me.Panel2.Controls.Add(Me.LabelDateType)
        Me.Panel2.Controls.Add(Me.ComboBoxDateType)
        Me.Panel2.Controls.Add(Me.LabelTo)
        Me.Panel2.Controls.Add(Me.ButtonCancel)
        Me.Panel2.Controls.Add(Me.ButtonBrowse)
        Me.Panel2.Controls.Add(Me.ButtonShowReport)
        Me.Panel2.Controls.Add(Me.DateTimePickerToDate)
        Me.Panel2.Controls.Add(Me.txtPath)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBoxCustomer)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.DateTimePickerFromDate)
        Me.Panel2.Controls.Add(Me.LabelDate)
        Me.Panel2.Location = New System.Drawing.Point(21, -2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1027, 67)
        Me.Panel2.TabIndex = 11
        '
        'CmbPrintFormat
        '
        Me.CmbPrintFormat.BackColor = System.Drawing.SystemColors.Window
        Me.CmbPrintFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPrintFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbPrintFormat.FormattingEnabled = True
        Me.CmbPrintFormat.Items.AddRange(New Object() {"One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten"})
        Me.CmbPrintFormat.Location = New System.Drawing.Point(462, 35)
        Me.CmbPrintFormat.Name = "CmbPrintFormat"
        Me.CmbPrintFormat.Size = New System.Drawing.Size(146, 23)
        Me.CmbPrintFormat.TabIndex = 113
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(380, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 15)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Print Format"
        '
        'ButtonExportPdf
        '
        Me.ButtonExportPdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonExportPdf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExportPdf.Location = New System.Drawing.Point(903, 7)
        Me.ButtonExportPdf.Name = "ButtonExportPdf"
        Me.ButtonExportPdf.Size = New System.Drawing.Size(86, 26)
        Me.ButtonExportPdf.TabIndex = 12
        Me.ButtonExportPdf.Text = "Export PDF"
        Me.ButtonExportPdf.UseVisualStyleBackColor = False
        '
        'ButtonEmail
        '
        Me.ButtonEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ButtonEmail.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEmail.Location = New System.Drawing.Point(903, 35)
        Me.ButtonEmail.Name = "ButtonEmail"
        Me.ButtonEmail.Size = New System.Drawing.Size(86, 27)
        Me.ButtonEmail.TabIndex = 12
        Me.ButtonEmail.Text = "Send Mail"
        Me.ButtonEmail.UseVisualStyleBackColor = False
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(387, 10)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 15
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(462, 6)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(146, 23)
        Me.ComboBoxDateType.TabIndex = 16
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(780, 9)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(24, 15)
        Me.LabelTo.TabIndex = 13
        Me.LabelTo.Text = "To "
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(733, 33)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(58, 25)
        Me.ButtonCancel.TabIndex = 10
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBrowse.Location = New System.Drawing.Point(805, 33)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(64, 25)
        Me.ButtonBrowse.TabIndex = 9
        Me.ButtonBrowse.Text = "Browse"
        Me.ButtonBrowse.UseVisualStyleBackColor = False
        Me.ButtonBrowse.Visible = False
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(648, 34)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(73, 25)
        Me.ButtonShowReport.TabIndex = 9
        Me.ButtonShowReport.Text = "Load"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(805, 6)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(88, 21)
        Me.DateTimePickerToDate.TabIndex = 4
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtPath.Enabled = False
        Me.txtPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.Location = New System.Drawing.Point(63, 35)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(315, 21)
        Me.txtPath.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Path"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(62, 7)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(316, 21)
        Me.TextBoxCustomer.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ledger"
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(688, 6)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(87, 21)
        Me.DateTimePickerFromDate.TabIndex = 3
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(619, 10)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "From Date"
        '
        'AxfpSpread5
        '
        Me.AxfpSpread5.DataSource = Nothing
        Me.AxfpSpread5.Location = New System.Drawing.Point(2, 0)
        Me.AxfpSpread5.Name = "AxfpSpread5"
        Me.AxfpSpread5.OcxState = CType(resources.GetObject("AxfpSpread5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxfpSpread5.Size = New System.Drawing.Size(587, 90)
        Me.AxfpSpread5.TabIndex = 12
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
        Me.AxfpSpread1.TabIndex = 17
        '
        'FormCustomSalesPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1101, 580)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(1117, 900)
        Me.Name = "FormCustomSalesPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CustomSalesPrint"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.panelMail.ResumeLayout(False)
        Me.panelMail.PerformLayout()
        Me.panelMessage.ResumeLayout(False)
        Me.panelMessage.PerformLayout()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.AxfpSpread5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxfpSpread1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
