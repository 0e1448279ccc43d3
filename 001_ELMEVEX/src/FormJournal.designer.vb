Namespace ELMEVEX
Partial Class FormJournal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormJournal))
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.BtnUpdate = New System.Windows.Forms.Button()
        Me.BtnForward = New System.Windows.Forms.Button()
        Me.BtnBackward = New System.Windows.Forms.Button()
        Me.LabelCaption = New System.Windows.Forms.Label()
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
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.txtCreditAmt = New System.Windows.Forms.TextBox()
        Me.txtDebitAmt = New System.Windows.Forms.TextBox()
        Me.GroupBoxAddDelete = New System.Windows.Forms.GroupBox()
        Me.ButtonRowAdd = New System.Windows.Forms.Button()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonRowDelete = New System.Windows.Forms.Button()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PanelOnaccount = New System.Windows.Forms.Panel()
        Me.LabelOnAccountValue = New System.Windows.Forms.Label()
        Me.LabelOnaccount = New System.Windows.Forms.Label()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DTPPostingDt = New System.Windows.Forms.DateTimePicker()
        Me.ChkAgainstBill = New System.Windows.Forms.CheckBox()
        Me.ButtonLoadAll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelBank = New System.Windows.Forms.Label()
        Me.TextBoxBank = New System.Windows.Forms.TextBox()
        Me.LabelReceiptDate = New System.Windows.Forms.Label()
        Me.txtVoucherNo = New System.Windows.Forms.TextBox()
        Me.LabelReceiptNo = New System.Windows.Forms.Label()
        Me.DateTimePickerVoucherDate = New System.Windows.Forms.DateTimePicker()
        Me.GroupBoxTotal = New System.Windows.Forms.GroupBox()
        Me.TextBoxBillAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxBalanceAmount = New System.Windows.Forms.TextBox()
        Me.TextBoxAlreadyPaidAmount = New System.Windows.Forms.TextBox()
        Me.LabelMinus = New System.Windows.Forms.Label()
        Me.LabelPlus = New System.Windows.Forms.Label()
        Me.LabelEqual = New System.Windows.Forms.Label()
        Me.Label1BillAmount = New System.Windows.Forms.Label()
        Me.LabelBalanceAmount = New System.Windows.Forms.Label()
        Me.Label1PayNow = New System.Windows.Forms.Label()
        Me.Label1AlreadyPaidAmount = New System.Windows.Forms.Label()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxAddDelete.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PanelOnaccount.SuspendLayout()
        Me.GroupBoxTotal.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.BtnUpdate)
        Me.PanelHeader.Controls.Add(Me.BtnForward)
        Me.PanelHeader.Controls.Add(Me.BtnBackward)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(880, 45)
        Me.PanelHeader.TabIndex = 13
        Me.PanelHeader.TabStop = True
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.Location = New System.Drawing.Point(381, 9)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(229, 24)
        Me.BtnUpdate.TabIndex = 21
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        Me.BtnUpdate.Visible = False
        '
        'BtnForward
        '
        Me.BtnForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnForward.Location = New System.Drawing.Point(829, 9)
        Me.BtnForward.Name = "BtnForward"
        Me.BtnForward.Size = New System.Drawing.Size(37, 24)
        Me.BtnForward.TabIndex = 16
        Me.BtnForward.Text = ">"
        Me.BtnForward.UseVisualStyleBackColor = True
        '
        'BtnBackward
        '
        Me.BtnBackward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBackward.Location = New System.Drawing.Point(783, 9)
        Me.BtnBackward.Name = "BtnBackward"
        Me.BtnBackward.Size = New System.Drawing.Size(37, 24)
        Me.BtnBackward.TabIndex = 15
        Me.BtnBackward.Text = "<"
        Me.BtnBackward.UseVisualStyleBackColor = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(518, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(256, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Accounts -> Journal Voucher"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.tbrGeneral.Size = New System.Drawing.Size(878, 42)
        Me.tbrGeneral.TabIndex = 14
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record(Alt+N)"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record(Alt+E)"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record(Alt+D)"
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
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton5.ToolTipText = "Save Record(Alt+S)"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action(Alt+C)"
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
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton8.ToolTipText = "Exit Current Working Form(Alt+X)"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton9.ToolTipText = "Search A Record(Alt+H)"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "&Print"
        Me.ToolBarButton10.ToolTipText = "Print Perview(Alt+P)"
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(658, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 16
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(687, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 15
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.TextBoxRemarks)
        Me.PanelBody.Controls.Add(Me.LabelRemarks)
        Me.PanelBody.Controls.Add(Me.txtCreditAmt)
        Me.PanelBody.Controls.Add(Me.txtDebitAmt)
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDelete)
        Me.PanelBody.Controls.Add(Me.GridDetails)
        Me.PanelBody.Controls.Add(Me.GroupBox1)
        Me.PanelBody.Controls.Add(Me.GroupBoxTotal)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(880, 406)
        Me.PanelBody.TabIndex = 0
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRemarks.Location = New System.Drawing.Point(151, 362)
        Me.TextBoxRemarks.MaxLength = 100
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(499, 21)
        Me.TextBoxRemarks.TabIndex = 5
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.LabelRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRemarks.Location = New System.Drawing.Point(64, 364)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(58, 15)
        Me.LabelRemarks.TabIndex = 0
        Me.LabelRemarks.Text = "Narration"
        '
        'txtCreditAmt
        '
        Me.txtCreditAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtCreditAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCreditAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCreditAmt.Location = New System.Drawing.Point(767, 364)
        Me.txtCreditAmt.MaxLength = 50
        Me.txtCreditAmt.Name = "txtCreditAmt"
        Me.txtCreditAmt.ReadOnly = True
        Me.txtCreditAmt.Size = New System.Drawing.Size(104, 21)
        Me.txtCreditAmt.TabIndex = 0
        Me.txtCreditAmt.TabStop = False
        Me.txtCreditAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDebitAmt
        '
        Me.txtDebitAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtDebitAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDebitAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebitAmt.Location = New System.Drawing.Point(660, 364)
        Me.txtDebitAmt.MaxLength = 50
        Me.txtDebitAmt.Name = "txtDebitAmt"
        Me.txtDebitAmt.ReadOnly = True
        Me.txtDebitAmt.Size = New System.Drawing.Size(104, 21)
        Me.txtDebitAmt.TabIndex = 0
        Me.txtDebitAmt.TabStop = False
        Me.txtDebitAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxAddDelete
        '
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonRowAdd)
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonRowDelete)
        Me.GroupBoxAddDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDelete.Location = New System.Drawing.Point(3, 361)
        Me.GroupBoxAddDelete.Name = "GroupBoxAddDelete"
        Me.GroupBoxAddDelete.Size = New System.Drawing.Size(57, 33)
        Me.GroupBoxAddDelete.TabIndex = 0
        Me.GroupBoxAddDelete.TabStop = False
        '
        'ButtonRowAdd
        '
        Me.ButtonRowAdd.BackColor = System.Drawing.Color.Transparent
        Me.ButtonRowAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRowAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRowAdd.ImageIndex = 7
        Me.ButtonRowAdd.ImageList = Me.imgIcon
        Me.ButtonRowAdd.Location = New System.Drawing.Point(2, 9)
        Me.ButtonRowAdd.Name = "ButtonRowAdd"
        Me.ButtonRowAdd.Size = New System.Drawing.Size(24, 21)
        Me.ButtonRowAdd.TabIndex = 0
        Me.ButtonRowAdd.TabStop = False
        Me.ButtonRowAdd.UseVisualStyleBackColor = False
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
        'ButtonRowDelete
        '
        Me.ButtonRowDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonRowDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRowDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRowDelete.ImageIndex = 8
        Me.ButtonRowDelete.ImageList = Me.imgIcon
        Me.ButtonRowDelete.Location = New System.Drawing.Point(30, 9)
        Me.ButtonRowDelete.Name = "ButtonRowDelete"
        Me.ButtonRowDelete.Size = New System.Drawing.Size(24, 21)
        Me.ButtonRowDelete.TabIndex = 0
        Me.ButtonRowDelete.TabStop = False
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(2, 64)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(876, 292)
        Me.GridDetails.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PanelOnaccount)
        Me.GroupBox1.Controls.Add(Me.TextBoxBranch)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.DTPPostingDt)
        Me.GroupBox1.Controls.Add(Me.ChkAgainstBill)
        Me.GroupBox1.Controls.Add(Me.ButtonLoadAll)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelBank)
        Me.GroupBox1.Controls.Add(Me.TextBoxBank)
        Me.GroupBox1.Controls.Add(Me.LabelReceiptDate)
        Me.GroupBox1.Controls.Add(Me.txtVoucherNo)
        Me.GroupBox1.Controls.Add(Me.LabelReceiptNo)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVoucherDate)
        Me.GroupBox1.Location = New System.Drawing.Point(3, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(875, 60)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PanelOnaccount
        '
        Me.PanelOnaccount.Controls.Add(Me.LabelOnAccountValue)
        Me.PanelOnaccount.Controls.Add(Me.LabelOnaccount)
        Me.PanelOnaccount.Location = New System.Drawing.Point(649, 9)
        Me.PanelOnaccount.Name = "PanelOnaccount"
        Me.PanelOnaccount.Size = New System.Drawing.Size(150, 46)
        Me.PanelOnaccount.TabIndex = 84
        Me.PanelOnaccount.Visible = False
        '
        'LabelOnAccountValue
        '
        Me.LabelOnAccountValue.AutoSize = True
        Me.LabelOnAccountValue.BackColor = System.Drawing.Color.Transparent
        Me.LabelOnAccountValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelOnAccountValue.ForeColor = System.Drawing.Color.Black
        Me.LabelOnAccountValue.Location = New System.Drawing.Point(11, 22)
        Me.LabelOnAccountValue.Name = "LabelOnAccountValue"
        Me.LabelOnAccountValue.Size = New System.Drawing.Size(43, 15)
        Me.LabelOnAccountValue.TabIndex = 82
        Me.LabelOnAccountValue.Text = "Value"
        Me.LabelOnAccountValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelOnaccount
        '
        Me.LabelOnaccount.AutoSize = True
        Me.LabelOnaccount.BackColor = System.Drawing.Color.Transparent
        Me.LabelOnaccount.Font = New System.Drawing.Font("Segoe UI Semibold", 7.5!)
        Me.LabelOnaccount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelOnaccount.Location = New System.Drawing.Point(9, 6)
        Me.LabelOnaccount.Name = "LabelOnaccount"
        Me.LabelOnaccount.Size = New System.Drawing.Size(64, 12)
        Me.LabelOnaccount.TabIndex = 81
        Me.LabelOnaccount.Text = "On Account "
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBranch.Location = New System.Drawing.Point(127, 10)
        Me.TextBoxBranch.MaxLength = 50
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.ReadOnly = True
        Me.TextBoxBranch.Size = New System.Drawing.Size(480, 20)
        Me.TextBoxBranch.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(7, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Branch"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(426, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Posting Date"
        Me.Label3.Visible = False
        '
        'DTPPostingDt
        '
        Me.DTPPostingDt.CustomFormat = "dd/MM/yyyy"
        Me.DTPPostingDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPPostingDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPPostingDt.Location = New System.Drawing.Point(522, 32)
        Me.DTPPostingDt.Name = "DTPPostingDt"
        Me.DTPPostingDt.Size = New System.Drawing.Size(85, 21)
        Me.DTPPostingDt.TabIndex = 3
        Me.DTPPostingDt.TabStop = False
        Me.DTPPostingDt.Visible = False
        '
        'ChkAgainstBill
        '
        Me.ChkAgainstBill.AutoSize = True
        Me.ChkAgainstBill.Checked = True
        Me.ChkAgainstBill.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAgainstBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAgainstBill.Location = New System.Drawing.Point(427, 21)
        Me.ChkAgainstBill.Name = "ChkAgainstBill"
        Me.ChkAgainstBill.Size = New System.Drawing.Size(86, 19)
        Me.ChkAgainstBill.TabIndex = 0
        Me.ChkAgainstBill.Text = "Against Bill"
        Me.ChkAgainstBill.UseVisualStyleBackColor = True
        Me.ChkAgainstBill.Visible = False
        '
        'ButtonLoadAll
        '
        Me.ButtonLoadAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoadAll.Location = New System.Drawing.Point(533, 18)
        Me.ButtonLoadAll.Name = "ButtonLoadAll"
        Me.ButtonLoadAll.Size = New System.Drawing.Size(95, 24)
        Me.ButtonLoadAll.TabIndex = 0
        Me.ButtonLoadAll.Text = "Load All"
        Me.ButtonLoadAll.UseVisualStyleBackColor = True
        Me.ButtonLoadAll.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(114, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 8)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*"
        Me.Label1.Visible = False
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelBank.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(6, 60)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(78, 13)
        Me.LabelBank.TabIndex = 0
        Me.LabelBank.Text = "Cash/Bank"
        Me.LabelBank.Visible = False
        '
        'TextBoxBank
        '
        Me.TextBoxBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBank.Location = New System.Drawing.Point(127, 56)
        Me.TextBoxBank.MaxLength = 50
        Me.TextBoxBank.Name = "TextBoxBank"
        Me.TextBoxBank.Size = New System.Drawing.Size(501, 20)
        Me.TextBoxBank.TabIndex = 0
        Me.TextBoxBank.Visible = False
        '
        'LabelReceiptDate
        '
        Me.LabelReceiptDate.AutoSize = True
        Me.LabelReceiptDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReceiptDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptDate.Location = New System.Drawing.Point(223, 38)
        Me.LabelReceiptDate.Name = "LabelReceiptDate"
        Me.LabelReceiptDate.Size = New System.Drawing.Size(81, 15)
        Me.LabelReceiptDate.TabIndex = 0
        Me.LabelReceiptDate.Text = "Voucher Date"
        '
        'txtVoucherNo
        '
        Me.txtVoucherNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVoucherNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoucherNo.Location = New System.Drawing.Point(127, 34)
        Me.txtVoucherNo.MaxLength = 50
        Me.txtVoucherNo.Name = "txtVoucherNo"
        Me.txtVoucherNo.Size = New System.Drawing.Size(92, 21)
        Me.txtVoucherNo.TabIndex = 1
        '
        'LabelReceiptNo
        '
        Me.LabelReceiptNo.AutoSize = True
        Me.LabelReceiptNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReceiptNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptNo.Location = New System.Drawing.Point(6, 38)
        Me.LabelReceiptNo.Name = "LabelReceiptNo"
        Me.LabelReceiptNo.Size = New System.Drawing.Size(71, 15)
        Me.LabelReceiptNo.TabIndex = 0
        Me.LabelReceiptNo.Text = "Voucher No"
        '
        'DateTimePickerVoucherDate
        '
        Me.DateTimePickerVoucherDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerVoucherDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVoucherDate.Location = New System.Drawing.Point(319, 33)
        Me.DateTimePickerVoucherDate.Name = "DateTimePickerVoucherDate"
        Me.DateTimePickerVoucherDate.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePickerVoucherDate.TabIndex = 2
        Me.DateTimePickerVoucherDate.TabStop = False
        '
        'GroupBoxTotal
        '
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxBillAmount)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxBalanceAmount)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxAlreadyPaidAmount)
        Me.GroupBoxTotal.Controls.Add(Me.LabelMinus)
        Me.GroupBoxTotal.Controls.Add(Me.LabelPlus)
        Me.GroupBoxTotal.Controls.Add(Me.LabelEqual)
        Me.GroupBoxTotal.Controls.Add(Me.Label1BillAmount)
        Me.GroupBoxTotal.Controls.Add(Me.LabelBalanceAmount)
        Me.GroupBoxTotal.Controls.Add(Me.Label1PayNow)
        Me.GroupBoxTotal.Controls.Add(Me.Label1AlreadyPaidAmount)
        Me.GroupBoxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTotal.Location = New System.Drawing.Point(65, 383)
        Me.GroupBoxTotal.Name = "GroupBoxTotal"
        Me.GroupBoxTotal.Size = New System.Drawing.Size(593, 51)
        Me.GroupBoxTotal.TabIndex = 0
        Me.GroupBoxTotal.TabStop = False
        Me.GroupBoxTotal.Text = "Total"
        Me.GroupBoxTotal.Visible = False
        '
        'TextBoxBillAmount
        '
        Me.TextBoxBillAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBillAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBillAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBillAmount.Location = New System.Drawing.Point(6, 24)
        Me.TextBoxBillAmount.MaxLength = 50
        Me.TextBoxBillAmount.Name = "TextBoxBillAmount"
        Me.TextBoxBillAmount.ReadOnly = True
        Me.TextBoxBillAmount.Size = New System.Drawing.Size(129, 20)
        Me.TextBoxBillAmount.TabIndex = 0
        Me.TextBoxBillAmount.TabStop = False
        Me.TextBoxBillAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxBalanceAmount
        '
        Me.TextBoxBalanceAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxBalanceAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBalanceAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBalanceAmount.Location = New System.Drawing.Point(456, 24)
        Me.TextBoxBalanceAmount.MaxLength = 50
        Me.TextBoxBalanceAmount.Name = "TextBoxBalanceAmount"
        Me.TextBoxBalanceAmount.ReadOnly = True
        Me.TextBoxBalanceAmount.Size = New System.Drawing.Size(129, 20)
        Me.TextBoxBalanceAmount.TabIndex = 0
        Me.TextBoxBalanceAmount.TabStop = False
        Me.TextBoxBalanceAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxAlreadyPaidAmount
        '
        Me.TextBoxAlreadyPaidAmount.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxAlreadyPaidAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAlreadyPaidAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAlreadyPaidAmount.Location = New System.Drawing.Point(156, 24)
        Me.TextBoxAlreadyPaidAmount.MaxLength = 50
        Me.TextBoxAlreadyPaidAmount.Name = "TextBoxAlreadyPaidAmount"
        Me.TextBoxAlreadyPaidAmount.ReadOnly = True
        Me.TextBoxAlreadyPaidAmount.Size = New System.Drawing.Size(129, 20)
        Me.TextBoxAlreadyPaidAmount.TabIndex = 0
        Me.TextBoxAlreadyPaidAmount.TabStop = False
        Me.TextBoxAlreadyPaidAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMinus
        '
        Me.LabelMinus.AutoSize = True
        Me.LabelMinus.BackColor = System.Drawing.Color.Transparent
        Me.LabelMinus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMinus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelMinus.Location = New System.Drawing.Point(136, 28)
        Me.LabelMinus.Name = "LabelMinus"
        Me.LabelMinus.Size = New System.Drawing.Size(13, 13)
        Me.LabelMinus.TabIndex = 0
        Me.LabelMinus.Text = "-"
        '
        'LabelPlus
        '
        Me.LabelPlus.AutoSize = True
        Me.LabelPlus.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlus.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPlus.Location = New System.Drawing.Point(287, 28)
        Me.LabelPlus.Name = "LabelPlus"
        Me.LabelPlus.Size = New System.Drawing.Size(16, 13)
        Me.LabelPlus.TabIndex = 0
        Me.LabelPlus.Text = "+"
        '
        'LabelEqual
        '
        Me.LabelEqual.AutoSize = True
        Me.LabelEqual.BackColor = System.Drawing.Color.Transparent
        Me.LabelEqual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEqual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEqual.Location = New System.Drawing.Point(439, 28)
        Me.LabelEqual.Name = "LabelEqual"
        Me.LabelEqual.Size = New System.Drawing.Size(16, 13)
        Me.LabelEqual.TabIndex = 0
        Me.LabelEqual.Text = "="
        '
        'Label1BillAmount
        '
        Me.Label1BillAmount.AutoSize = True
        Me.Label1BillAmount.BackColor = System.Drawing.Color.Transparent
        Me.Label1BillAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1BillAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1BillAmount.Location = New System.Drawing.Point(38, 8)
        Me.Label1BillAmount.Name = "Label1BillAmount"
        Me.Label1BillAmount.Size = New System.Drawing.Size(81, 13)
        Me.Label1BillAmount.TabIndex = 0
        Me.Label1BillAmount.Text = "Bill Amount"
        '
        'LabelBalanceAmount
        '
        Me.LabelBalanceAmount.AutoSize = True
        Me.LabelBalanceAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelBalanceAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBalanceAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBalanceAmount.Location = New System.Drawing.Point(457, 8)
        Me.LabelBalanceAmount.Name = "LabelBalanceAmount"
        Me.LabelBalanceAmount.Size = New System.Drawing.Size(116, 13)
        Me.LabelBalanceAmount.TabIndex = 0
        Me.LabelBalanceAmount.Text = " Balance Amount"
        '
        'Label1PayNow
        '
        Me.Label1PayNow.AutoSize = True
        Me.Label1PayNow.BackColor = System.Drawing.Color.Transparent
        Me.Label1PayNow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1PayNow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1PayNow.Location = New System.Drawing.Point(341, 8)
        Me.Label1PayNow.Name = "Label1PayNow"
        Me.Label1PayNow.Size = New System.Drawing.Size(62, 13)
        Me.Label1PayNow.TabIndex = 0
        Me.Label1PayNow.Text = "Pay Now"
        '
        'Label1AlreadyPaidAmount
        '
        Me.Label1AlreadyPaidAmount.AutoSize = True
        Me.Label1AlreadyPaidAmount.BackColor = System.Drawing.Color.Transparent
        Me.Label1AlreadyPaidAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1AlreadyPaidAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1AlreadyPaidAmount.Location = New System.Drawing.Point(150, 8)
        Me.Label1AlreadyPaidAmount.Name = "Label1AlreadyPaidAmount"
        Me.Label1AlreadyPaidAmount.Size = New System.Drawing.Size(144, 13)
        Me.Label1AlreadyPaidAmount.TabIndex = 0
        Me.Label1AlreadyPaidAmount.Text = "Already Paid Amount"
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.GroupBox3)
        Me.panelFooter.Controls.Add(Me.Button2)
        Me.panelFooter.Controls.Add(Me.Button3)
        Me.panelFooter.Location = New System.Drawing.Point(0, 442)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(880, 46)
        Me.panelFooter.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label44)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Label57)
        Me.GroupBox3.Controls.Add(Me.Label58)
        Me.GroupBox3.Controls.Add(Me.Label46)
        Me.GroupBox3.Controls.Add(Me.Label55)
        Me.GroupBox3.Controls.Add(Me.Label56)
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.Label50)
        Me.GroupBox3.Controls.Add(Me.Label53)
        Me.GroupBox3.Controls.Add(Me.Label54)
        Me.GroupBox3.Controls.Add(Me.Label51)
        Me.GroupBox3.Controls.Add(Me.Label52)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.Label48)
        Me.GroupBox3.Controls.Add(Me.Label59)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.Label61)
        Me.GroupBox3.Controls.Add(Me.Label62)
        Me.GroupBox3.Controls.Add(Me.Label63)
        Me.GroupBox3.Controls.Add(Me.Label64)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label66)
        Me.GroupBox3.Controls.Add(Me.Label67)
        Me.GroupBox3.Controls.Add(Me.Label68)
        Me.GroupBox3.Controls.Add(Me.Label69)
        Me.GroupBox3.Controls.Add(Me.Label70)
        Me.GroupBox3.Controls.Add(Me.Label71)
        Me.GroupBox3.Controls.Add(Me.Label72)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.Label74)
        Me.GroupBox3.Controls.Add(Me.Label75)
        Me.GroupBox3.Location = New System.Drawing.Point(5, -10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(684, 64)
        Me.GroupBox3.TabIndex = 55
        Me.GroupBox3.TabStop = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label44.Location = New System.Drawing.Point(353, 34)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(38, 12)
        Me.Label44.TabIndex = 51
        Me.Label44.Text = "ALT+B :"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Tomato
        Me.Label45.Location = New System.Drawing.Point(388, 34)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, 12)
        Me.Label45.TabIndex = 50
        Me.Label45.Text = "Backward"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label57.Location = New System.Drawing.Point(356, 16)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(38, 12)
        Me.Label57.TabIndex = 49
        Me.Label57.Text = "ALT+F :"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Tomato
        Me.Label58.Location = New System.Drawing.Point(392, 16)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(47, 12)
        Me.Label58.TabIndex = 48
        Me.Label58.Text = "Forward"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Tomato
        Me.Label46.Location = New System.Drawing.Point(39, 17)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(31, 12)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "Save"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label55.Location = New System.Drawing.Point(536, 33)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(76, 12)
        Me.Label55.TabIndex = 47
        Me.Label55.Text = "CTRL+RIGHT ->:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Tomato
        Me.Label56.Location = New System.Drawing.Point(609, 33)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(73, 12)
        Me.Label56.TabIndex = 46
        Me.Label56.Text = "Right Column"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label49.Location = New System.Drawing.Point(536, 17)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(69, 12)
        Me.Label49.TabIndex = 45
        Me.Label49.Text = "CTRL+LEFT <-:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Tomato
        Me.Label50.Location = New System.Drawing.Point(604, 17)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(66, 12)
        Me.Label50.TabIndex = 44
        Me.Label50.Text = "Left Column"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label53.Location = New System.Drawing.Point(441, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(42, 12)
        Me.Label53.TabIndex = 40
        Me.Label53.Text = "INSERT:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Tomato
        Me.Label54.Location = New System.Drawing.Point(480, 16)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 12)
        Me.Label54.TabIndex = 39
        Me.Label54.Text = "(+)Rows"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label51.Location = New System.Drawing.Point(440, 34)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(55, 12)
        Me.Label51.TabIndex = 38
        Me.Label51.Text = "SHFT+DEL:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Tomato
        Me.Label52.Location = New System.Drawing.Point(492, 34)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(46, 12)
        Me.Label52.TabIndex = 37
        Me.Label52.Text = "(-)Rows"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label47.Location = New System.Drawing.Point(282, 34)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(37, 12)
        Me.Label47.TabIndex = 34
        Me.Label47.Text = "ALT+L :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Tomato
        Me.Label48.Location = New System.Drawing.Point(316, 34)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(39, 12)
        Me.Label48.TabIndex = 33
        Me.Label48.Text = "Ledger"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label59.Location = New System.Drawing.Point(213, 33)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(41, 12)
        Me.Label59.TabIndex = 32
        Me.Label59.Text = "ALT+W :"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Tomato
        Me.Label60.Location = New System.Drawing.Point(251, 33)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(33, 12)
        Me.Label60.TabIndex = 31
        Me.Label60.Text = "Excel"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label61.Location = New System.Drawing.Point(281, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(39, 12)
        Me.Label61.TabIndex = 30
        Me.Label61.Text = "ALT+D :"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Tomato
        Me.Label62.Location = New System.Drawing.Point(318, 16)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(38, 12)
        Me.Label62.TabIndex = 29
        Me.Label62.Text = "Delete"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label63.Location = New System.Drawing.Point(213, 17)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(38, 12)
        Me.Label63.TabIndex = 28
        Me.Label63.Text = "ALT+P :"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Tomato
        Me.Label64.Location = New System.Drawing.Point(251, 17)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(29, 12)
        Me.Label64.TabIndex = 27
        Me.Label64.Text = "Print"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label65.Location = New System.Drawing.Point(150, 33)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(39, 12)
        Me.Label65.TabIndex = 26
        Me.Label65.Text = "ALT+N :"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Tomato
        Me.Label66.Location = New System.Drawing.Point(186, 33)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(28, 12)
        Me.Label66.TabIndex = 25
        Me.Label66.Text = "New"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label67.Location = New System.Drawing.Point(68, 34)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(39, 12)
        Me.Label67.TabIndex = 24
        Me.Label67.Text = "ALT+H :"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Tomato
        Me.Label68.Location = New System.Drawing.Point(107, 33)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 12)
        Me.Label68.TabIndex = 23
        Me.Label68.Text = "Search"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label69.Location = New System.Drawing.Point(3, 33)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(38, 12)
        Me.Label69.TabIndex = 22
        Me.Label69.Text = "ALT+E :"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Tomato
        Me.Label70.Location = New System.Drawing.Point(37, 33)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(25, 12)
        Me.Label70.TabIndex = 21
        Me.Label70.Text = "Edit"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label71.Location = New System.Drawing.Point(149, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(38, 12)
        Me.Label71.TabIndex = 20
        Me.Label71.Text = "ALT+X :"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Tomato
        Me.Label72.Location = New System.Drawing.Point(186, 17)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(25, 12)
        Me.Label72.TabIndex = 19
        Me.Label72.Text = "Exit"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label73.Location = New System.Drawing.Point(70, 17)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(39, 12)
        Me.Label73.TabIndex = 18
        Me.Label73.Text = "ALT+C :"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Tomato
        Me.Label74.Location = New System.Drawing.Point(107, 17)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(40, 12)
        Me.Label74.TabIndex = 17
        Me.Label74.Text = "Cancel"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label75.Location = New System.Drawing.Point(3, 16)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(38, 12)
        Me.Label75.TabIndex = 16
        Me.Label75.Text = "ALT+S :"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FormJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(884, 488)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(900, 528)
        Me.Name = "FormJournal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Journal"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxAddDelete.ResumeLayout(False)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelOnaccount.ResumeLayout(False)
        Me.PanelOnaccount.PerformLayout()
        Me.GroupBoxTotal.ResumeLayout(False)
        Me.GroupBoxTotal.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
