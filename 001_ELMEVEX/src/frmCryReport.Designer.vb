Namespace ELMEVEX
Partial Class frmCryReport
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents txtAttach As System.Windows.Forms.TextBox
    Private WithEvents BtnAttach As System.Windows.Forms.Button
    Private WithEvents lblAttacheCancel As System.Windows.Forms.Label
    Private WithEvents lblRefAttach As System.Windows.Forms.Label
    Public WithEvents PicExcel As System.Windows.Forms.PictureBox
    Private WithEvents panelMail As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxAddSignature As System.Windows.Forms.CheckBox
    Private WithEvents panelMessage As System.Windows.Forms.Panel
    Private WithEvents pictureBox4 As System.Windows.Forms.PictureBox
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents textBoxCC As System.Windows.Forms.TextBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents labelError As System.Windows.Forms.Label
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents pictureBox3 As System.Windows.Forms.PictureBox
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents buttonSend As System.Windows.Forms.Button
    Private WithEvents radioButtonExcel As System.Windows.Forms.RadioButton
    Private WithEvents pictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents radioButtonPdf As System.Windows.Forms.RadioButton
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents textBoxBody As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents textBoxSubject As System.Windows.Forms.TextBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Public WithEvents textBoxTo As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents textBoxFrom As System.Windows.Forms.TextBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents picMail As System.Windows.Forms.PictureBox
    Public WithEvents crv As CrystalDecisions.Windows.Forms.CrystalReportViewer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCryReport))
        Me.crv = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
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
        Me.panel1 = New System.Windows.Forms.Panel()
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
        Me.label2 = New System.Windows.Forms.Label()
        Me.textBoxFrom = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.PicExcel = New System.Windows.Forms.PictureBox()
        Me.picMail = New System.Windows.Forms.PictureBox()
        Me.panelMail.SuspendLayout()
        Me.panelMessage.SuspendLayout()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'crv
        '
        Me.crv.ActiveViewIndex = -1
        Me.crv.AutoScroll = True
        Me.crv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.crv.Cursor = System.Windows.Forms.Cursors.Default
        Me.crv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.crv.EnableDrillDown = False
        Me.crv.ForeColor = System.Drawing.Color.Black
        Me.crv.Location = New System.Drawing.Point(0, 0)
        Me.crv.Name = "crv"
        Me.crv.SelectionFormula = ""
        Me.crv.ShowCloseButton = False
        Me.crv.ShowGroupTreeButton = False
        Me.crv.ShowParameterPanelButton = False
        Me.crv.ShowRefreshButton = False
        Me.crv.Size = New System.Drawing.Size(976, 606)
        Me.crv.TabIndex = 0
        Me.crv.ViewTimeSelectionFormula = ""
        '
        'panelMail
        '
        Me.panelMail.BackColor = System.Drawing.Color.Transparent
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
        Me.panelMail.Controls.Add(Me.panel1)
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
        Me.panelMail.Controls.Add(Me.label2)
        Me.panelMail.Controls.Add(Me.textBoxFrom)
        Me.panelMail.Controls.Add(Me.label1)
        Me.panelMail.Controls.Add(Me.lblFrom)
        Me.panelMail.Enabled = False
        Me.panelMail.Location = New System.Drawing.Point(6, 35)
        Me.panelMail.Name = "panelMail"
        Me.panelMail.Size = New System.Drawing.Size(803, 446)
        Me.panelMail.TabIndex = 8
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
        Me.label10.Size = New System.Drawing.Size(192, 21)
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
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.panel1.Location = New System.Drawing.Point(2, 59)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(796, 3)
        Me.panel1.TabIndex = 18
        '
        'pictureBox3
        '
        Me.pictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictureBox3.Image = CType(resources.GetObject("pictureBox3.Image"), System.Drawing.Image)
        Me.pictureBox3.Location = New System.Drawing.Point(778, 5)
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
        Me.pictureBox2.Location = New System.Drawing.Point(298, 339)
        Me.pictureBox2.Name = "pictureBox2"
        Me.pictureBox2.Size = New System.Drawing.Size(32, 35)
        Me.pictureBox2.TabIndex = 13
        Me.pictureBox2.TabStop = False
        Me.pictureBox2.Visible = False
        '
        'pictureBox1
        '
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(192, 338)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(32, 35)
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
        Me.textBoxBody.Size = New System.Drawing.Size(612, 95)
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
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Location = New System.Drawing.Point(24, 107)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(32, 21)
        Me.label2.TabIndex = 3
        Me.label2.Text = "To :"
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
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(25, 72)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(54, 21)
        Me.label1.TabIndex = 1
        Me.label1.Text = "From :"
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Segoe UI Semibold", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(91, 9)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(192, 37)
        Me.lblFrom.TabIndex = 0
        Me.lblFrom.Text = "Compose Mail"
        '
        'PicExcel
        '
        Me.PicExcel.BackColor = System.Drawing.Color.Transparent
        Me.PicExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicExcel.ErrorImage = Nothing
        Me.PicExcel.Image = CType(resources.GetObject("PicExcel.Image"), System.Drawing.Image)
        Me.PicExcel.InitialImage = Nothing
        Me.PicExcel.Location = New System.Drawing.Point(447, 3)
        Me.PicExcel.Name = "PicExcel"
        Me.PicExcel.Size = New System.Drawing.Size(26, 25)
        Me.PicExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicExcel.TabIndex = 27
        Me.PicExcel.TabStop = False
        Me.PicExcel.Visible = False
        '
        'picMail
        '
        Me.picMail.BackColor = System.Drawing.Color.Transparent
        Me.picMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMail.Image = CType(resources.GetObject("picMail.Image"), System.Drawing.Image)
        Me.picMail.Location = New System.Drawing.Point(410, 3)
        Me.picMail.Name = "picMail"
        Me.picMail.Size = New System.Drawing.Size(26, 21)
        Me.picMail.TabIndex = 26
        Me.picMail.TabStop = False
        Me.picMail.Visible = False
        '
        'frmCryReport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(976, 606)
        Me.Controls.Add(Me.PicExcel)
        Me.Controls.Add(Me.picMail)
        Me.Controls.Add(Me.panelMail)
        Me.Controls.Add(Me.crv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCryReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows Report"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.panelMail.ResumeLayout(False)
        Me.panelMail.PerformLayout()
        Me.panelMessage.ResumeLayout(False)
        Me.panelMessage.PerformLayout()
        CType(Me.pictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
End Namespace
