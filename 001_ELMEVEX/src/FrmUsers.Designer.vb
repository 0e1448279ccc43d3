Namespace ELMEVEX
Partial Class FrmUsers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GrpUser As System.Windows.Forms.GroupBox
    Friend WithEvents rdoBuyNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBuyYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GRP1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoOther As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPattern As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSample As System.Windows.Forms.RadioButton
    Friend WithEvents txtEmailid As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDesg As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDept As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUsercode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lblSup2 As Label
    Friend WithEvents lblSup1 As Label
    Friend WithEvents txtSup2 As TextBox
    Friend WithEvents TxtSup1 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents PnlAdvoptions As Panel
    Friend WithEvents rdoAdvYes As RadioButton
    Friend WithEvents rdoAdvNo As RadioButton
    Friend WithEvents cbausr As CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsers))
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GrpUser = New System.Windows.Forms.GroupBox()
        Me.cbausr = New System.Windows.Forms.CheckBox()
        Me.PnlAdvoptions = New System.Windows.Forms.Panel()
        Me.rdoAdvNo = New System.Windows.Forms.RadioButton()
        Me.rdoAdvYes = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSup2 = New System.Windows.Forms.TextBox()
        Me.lblSup2 = New System.Windows.Forms.Label()
        Me.TxtSup1 = New System.Windows.Forms.TextBox()
        Me.lblSup1 = New System.Windows.Forms.Label()
        Me.rdoBuyNo = New System.Windows.Forms.RadioButton()
        Me.rdoBuyYes = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GRP1 = New System.Windows.Forms.GroupBox()
        Me.rdoOther = New System.Windows.Forms.RadioButton()
        Me.rdoPattern = New System.Windows.Forms.RadioButton()
        Me.rdoSample = New System.Windows.Forms.RadioButton()
        Me.txtEmailid = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDesg = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDept = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUsercode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GrpUser.SuspendLayout()
        Me.PnlAdvoptions.SuspendLayout()
        Me.GRP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(361, 42)
        Me.tbrGeneral.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Users"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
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
        Me.ToolBarButton6.ToolTipText = "Cancel "
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Search"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GrpUser)
        Me.Panel1.Location = New System.Drawing.Point(12, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(328, 256)
        Me.Panel1.TabIndex = 2
        '
        'GrpUser
        '
        Me.GrpUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GrpUser.Controls.Add(Me.cbausr)
        Me.GrpUser.Controls.Add(Me.PnlAdvoptions)
        Me.GrpUser.Controls.Add(Me.Label8)
        Me.GrpUser.Controls.Add(Me.txtSup2)
        Me.GrpUser.Controls.Add(Me.lblSup2)
        Me.GrpUser.Controls.Add(Me.TxtSup1)
        Me.GrpUser.Controls.Add(Me.lblSup1)
        Me.GrpUser.Controls.Add(Me.rdoBuyNo)
        Me.GrpUser.Controls.Add(Me.rdoBuyYes)
        Me.GrpUser.Controls.Add(Me.Label7)
        Me.GrpUser.Controls.Add(Me.GRP1)
        Me.GrpUser.Controls.Add(Me.txtEmailid)
        Me.GrpUser.Controls.Add(Me.Label6)
        Me.GrpUser.Controls.Add(Me.txtDesg)
        Me.GrpUser.Controls.Add(Me.Label5)
        Me.GrpUser.Controls.Add(Me.txtDept)
        Me.GrpUser.Controls.Add(Me.Label3)
        Me.GrpUser.Controls.Add(Me.TxtPassword)
        Me.GrpUser.Controls.Add(Me.Label4)
        Me.GrpUser.Controls.Add(Me.txtUserName)
        Me.GrpUser.Controls.Add(Me.Label2)
        Me.GrpUser.Controls.Add(Me.txtUsercode)
        Me.GrpUser.Controls.Add(Me.Label1)
        Me.GrpUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrpUser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GrpUser.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.GrpUser.Location = New System.Drawing.Point(0, 0)
        Me.GrpUser.Name = "GrpUser"
        Me.GrpUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GrpUser.Size = New System.Drawing.Size(326, 248)
        Me.GrpUser.TabIndex = 2
        Me.GrpUser.TabStop = False
        '
        'cbausr
        '
        Me.cbausr.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbausr.Checked = True
        Me.cbausr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbausr.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbausr.ForeColor = System.Drawing.Color.Navy
        Me.cbausr.Location = New System.Drawing.Point(201, 22)
        Me.cbausr.Name = "cbausr"
        Me.cbausr.Size = New System.Drawing.Size(90, 24)
        Me.cbausr.TabIndex = 21
        Me.cbausr.Text = "User Active"
        Me.cbausr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlAdvoptions
        '
        Me.PnlAdvoptions.Controls.Add(Me.rdoAdvNo)
        Me.PnlAdvoptions.Controls.Add(Me.rdoAdvYes)
        Me.PnlAdvoptions.Location = New System.Drawing.Point(108, 258)
        Me.PnlAdvoptions.Name = "PnlAdvoptions"
        Me.PnlAdvoptions.Size = New System.Drawing.Size(136, 24)
        Me.PnlAdvoptions.TabIndex = 19
        '
        'rdoAdvNo
        '
        Me.rdoAdvNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoAdvNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoAdvNo.ForeColor = System.Drawing.Color.Navy
        Me.rdoAdvNo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdoAdvNo.Location = New System.Drawing.Point(64, 4)
        Me.rdoAdvNo.Name = "rdoAdvNo"
        Me.rdoAdvNo.Size = New System.Drawing.Size(48, 16)
        Me.rdoAdvNo.TabIndex = 11
        Me.rdoAdvNo.Text = "No"
        Me.rdoAdvNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rdoAdvYes
        '
        Me.rdoAdvYes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoAdvYes.Checked = True
        Me.rdoAdvYes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoAdvYes.ForeColor = System.Drawing.Color.Navy
        Me.rdoAdvYes.Location = New System.Drawing.Point(2, 4)
        Me.rdoAdvYes.Name = "rdoAdvYes"
        Me.rdoAdvYes.Size = New System.Drawing.Size(48, 16)
        Me.rdoAdvYes.TabIndex = 10
        Me.rdoAdvYes.TabStop = True
        Me.rdoAdvYes.Text = "Yes"
        Me.rdoAdvYes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(12, 250)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 33)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Advance Options"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSup2
        '
        Me.txtSup2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSup2.Location = New System.Drawing.Point(101, 192)
        Me.txtSup2.MaxLength = 15
        Me.txtSup2.Name = "txtSup2"
        Me.txtSup2.Size = New System.Drawing.Size(190, 20)
        Me.txtSup2.TabIndex = 8
        Me.txtSup2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSup2
        '
        Me.lblSup2.AutoSize = True
        Me.lblSup2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblSup2.ForeColor = System.Drawing.Color.Navy
        Me.lblSup2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSup2.Location = New System.Drawing.Point(10, 192)
        Me.lblSup2.Name = "lblSup2"
        Me.lblSup2.Size = New System.Drawing.Size(90, 13)
        Me.lblSup2.TabIndex = 17
        Me.lblSup2.Text = "Supervisor 2"
        Me.lblSup2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSup1
        '
        Me.TxtSup1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSup1.Location = New System.Drawing.Point(101, 168)
        Me.TxtSup1.MaxLength = 15
        Me.TxtSup1.Name = "TxtSup1"
        Me.TxtSup1.Size = New System.Drawing.Size(190, 20)
        Me.TxtSup1.TabIndex = 7
        Me.TxtSup1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSup1
        '
        Me.lblSup1.AutoSize = True
        Me.lblSup1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblSup1.ForeColor = System.Drawing.Color.Navy
        Me.lblSup1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSup1.Location = New System.Drawing.Point(10, 168)
        Me.lblSup1.Name = "lblSup1"
        Me.lblSup1.Size = New System.Drawing.Size(90, 13)
        Me.lblSup1.TabIndex = 16
        Me.lblSup1.Text = "Supervisor 1"
        Me.lblSup1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoBuyNo
        '
        Me.rdoBuyNo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoBuyNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoBuyNo.ForeColor = System.Drawing.Color.Navy
        Me.rdoBuyNo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdoBuyNo.Location = New System.Drawing.Point(184, 223)
        Me.rdoBuyNo.Name = "rdoBuyNo"
        Me.rdoBuyNo.Size = New System.Drawing.Size(48, 16)
        Me.rdoBuyNo.TabIndex = 10
        Me.rdoBuyNo.TabStop = True
        Me.rdoBuyNo.Text = "No"
        Me.rdoBuyNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rdoBuyYes
        '
        Me.rdoBuyYes.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rdoBuyYes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoBuyYes.ForeColor = System.Drawing.Color.Navy
        Me.rdoBuyYes.Location = New System.Drawing.Point(123, 223)
        Me.rdoBuyYes.Name = "rdoBuyYes"
        Me.rdoBuyYes.Size = New System.Drawing.Size(48, 16)
        Me.rdoBuyYes.TabIndex = 9
        Me.rdoBuyYes.TabStop = True
        Me.rdoBuyYes.Text = "Yes"
        Me.rdoBuyYes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(10, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 28)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Buyer Log- User Level"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GRP1
        '
        Me.GRP1.Controls.Add(Me.rdoOther)
        Me.GRP1.Controls.Add(Me.rdoPattern)
        Me.GRP1.Controls.Add(Me.rdoSample)
        Me.GRP1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRP1.ForeColor = System.Drawing.Color.Navy
        Me.GRP1.Location = New System.Drawing.Point(5, 285)
        Me.GRP1.Name = "GRP1"
        Me.GRP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GRP1.Size = New System.Drawing.Size(314, 45)
        Me.GRP1.TabIndex = 12
        Me.GRP1.TabStop = False
        Me.GRP1.Text = "User Belongs to"
        '
        'rdoOther
        '
        Me.rdoOther.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoOther.ForeColor = System.Drawing.Color.Navy
        Me.rdoOther.Location = New System.Drawing.Point(214, 18)
        Me.rdoOther.Name = "rdoOther"
        Me.rdoOther.Size = New System.Drawing.Size(96, 16)
        Me.rdoOther.TabIndex = 13
        Me.rdoOther.TabStop = True
        Me.rdoOther.Text = "Other Dept"
        '
        'rdoPattern
        '
        Me.rdoPattern.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoPattern.ForeColor = System.Drawing.Color.Navy
        Me.rdoPattern.Location = New System.Drawing.Point(107, 18)
        Me.rdoPattern.Name = "rdoPattern"
        Me.rdoPattern.Size = New System.Drawing.Size(107, 16)
        Me.rdoPattern.TabIndex = 12
        Me.rdoPattern.TabStop = True
        Me.rdoPattern.Text = "Pattern Dept"
        '
        'rdoSample
        '
        Me.rdoSample.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rdoSample.ForeColor = System.Drawing.Color.Navy
        Me.rdoSample.Location = New System.Drawing.Point(3, 18)
        Me.rdoSample.Name = "rdoSample"
        Me.rdoSample.Size = New System.Drawing.Size(104, 16)
        Me.rdoSample.TabIndex = 11
        Me.rdoSample.TabStop = True
        Me.rdoSample.Text = "Sample Dept"
        '
        'txtEmailid
        '
        Me.txtEmailid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailid.Location = New System.Drawing.Point(101, 144)
        Me.txtEmailid.MaxLength = 50
        Me.txtEmailid.Name = "txtEmailid"
        Me.txtEmailid.Size = New System.Drawing.Size(190, 20)
        Me.txtEmailid.TabIndex = 6
        Me.txtEmailid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(10, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "E - Mail ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDesg
        '
        Me.txtDesg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDesg.Location = New System.Drawing.Point(101, 120)
        Me.txtDesg.MaxLength = 15
        Me.txtDesg.Name = "txtDesg"
        Me.txtDesg.Size = New System.Drawing.Size(190, 20)
        Me.txtDesg.TabIndex = 5
        Me.txtDesg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(10, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Designation"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDept
        '
        Me.txtDept.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDept.Location = New System.Drawing.Point(101, 96)
        Me.txtDept.MaxLength = 15
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(190, 20)
        Me.txtDept.TabIndex = 4
        Me.txtDept.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(10, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Department"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPassword
        '
        Me.TxtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPassword.Location = New System.Drawing.Point(101, 72)
        Me.TxtPassword.MaxLength = 12
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.Size = New System.Drawing.Size(190, 20)
        Me.TxtPassword.TabIndex = 3
        Me.TxtPassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(10, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserName
        '
        Me.txtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUserName.Location = New System.Drawing.Point(101, 48)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(190, 20)
        Me.txtUserName.TabIndex = 2
        Me.txtUserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(10, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUsercode
        '
        Me.txtUsercode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUsercode.Location = New System.Drawing.Point(101, 24)
        Me.txtUsercode.MaxLength = 6
        Me.txtUsercode.Name = "txtUsercode"
        Me.txtUsercode.Size = New System.Drawing.Size(96, 20)
        Me.txtUsercode.TabIndex = 1
        Me.txtUsercode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(10, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "User Code"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblCaption.Location = New System.Drawing.Point(293, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(56, 20)
        Me.lblCaption.TabIndex = 110
        Me.lblCaption.Text = "Users"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrmUsers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(361, 429)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Users"
        Me.Panel1.ResumeLayout(False)
        Me.GrpUser.ResumeLayout(False)
        Me.GrpUser.PerformLayout()
        Me.PnlAdvoptions.ResumeLayout(False)
        Me.GRP1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
