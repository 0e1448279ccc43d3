Namespace ELMEVEX
Partial Class FormContra
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormContra))
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.BtnForward = New System.Windows.Forms.Button
        Me.BtnBackward = New System.Windows.Forms.Button
        Me.LabelCaption = New System.Windows.Forms.Label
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.txtNetAmt = New System.Windows.Forms.TextBox
        Me.ButtonLoadAll = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBoxTotal = New System.Windows.Forms.GroupBox
        Me.TextBoxBillAmount = New System.Windows.Forms.TextBox
        Me.TextBoxBalanceAmount = New System.Windows.Forms.TextBox
        Me.TextBoxPayNow = New System.Windows.Forms.TextBox
        Me.TextBoxAlreadyPaidAmount = New System.Windows.Forms.TextBox
        Me.LabelMinus = New System.Windows.Forms.Label
        Me.LabelPlus = New System.Windows.Forms.Label
        Me.LabelEqual = New System.Windows.Forms.Label
        Me.Label1BillAmount = New System.Windows.Forms.Label
        Me.LabelBalanceAmount = New System.Windows.Forms.Label
        Me.Label1PayNow = New System.Windows.Forms.Label
        Me.Label1AlreadyPaidAmount = New System.Windows.Forms.Label
        Me.TextBoxBank = New System.Windows.Forms.TextBox
        Me.LabelBank = New System.Windows.Forms.Label
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.LabelModeOfPayment = New System.Windows.Forms.Label
        Me.GrdDtls = New AxFPUSpreadADO.AxfpSpread
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DateTimePickerPostingDate = New System.Windows.Forms.DateTimePicker
        Me.TxtCurBal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelNameError = New System.Windows.Forms.Label
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.LabelReceiptDate = New System.Windows.Forms.Label
        Me.txtVoucherNo = New System.Windows.Forms.TextBox
        Me.LabelReceiptNo = New System.Windows.Forms.Label
        Me.LabelCustomerCode = New System.Windows.Forms.Label
        Me.DateTimePickerReceiptDate = New System.Windows.Forms.DateTimePicker
        Me.TextBoxAmount = New System.Windows.Forms.TextBox
        Me.LabelDate = New System.Windows.Forms.Label
        Me.LabelAmount = New System.Windows.Forms.Label
        Me.DateTimePickerDate = New System.Windows.Forms.DateTimePicker
        Me.GroupBoxSelect = New System.Windows.Forms.GroupBox
        Me.RadioButtonManual = New System.Windows.Forms.RadioButton
        Me.RadioButtonAutomatic = New System.Windows.Forms.RadioButton
        Me.TextBoxDepositedBank = New System.Windows.Forms.TextBox
        Me.LabelDepositedBank = New System.Windows.Forms.Label
        Me.TextBoxNumber = New System.Windows.Forms.TextBox
        Me.GroupBoxModeOfPayment = New System.Windows.Forms.GroupBox
        Me.RadioButtonDD = New System.Windows.Forms.RadioButton
        Me.RadioButtonCheque = New System.Windows.Forms.RadioButton
        Me.RadioButtonCash = New System.Windows.Forms.RadioButton
        Me.LabelNumber = New System.Windows.Forms.Label
        Me.GroupBoxAddDelete = New System.Windows.Forms.GroupBox
        Me.ButtonRowDelete = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonRowAdd = New System.Windows.Forms.Button
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxTotal.SuspendLayout()
        CType(Me.GrdDtls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxSelect.SuspendLayout()
        Me.GroupBoxModeOfPayment.SuspendLayout()
        Me.GroupBoxAddDelete.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Orange
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.BtnForward)
        Me.PanelHeader.Controls.Add(Me.BtnBackward)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(818, 45)
        Me.PanelHeader.TabIndex = 13
        Me.PanelHeader.TabStop = True
        '
        'BtnForward
        '
        Me.BtnForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnForward.Location = New System.Drawing.Point(771, 9)
        Me.BtnForward.Name = "BtnForward"
        Me.BtnForward.Size = New System.Drawing.Size(37, 24)
        Me.BtnForward.TabIndex = 18
        Me.BtnForward.Text = ">"
        Me.BtnForward.UseVisualStyleBackColor = True
        '
        'BtnBackward
        '
        Me.BtnBackward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBackward.Location = New System.Drawing.Point(725, 9)
        Me.BtnBackward.Name = "BtnBackward"
        Me.BtnBackward.Size = New System.Drawing.Size(37, 24)
        Me.BtnBackward.TabIndex = 17
        Me.BtnBackward.Text = "<"
        Me.BtnBackward.UseVisualStyleBackColor = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(556, 11)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(162, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Account -> Contra"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(816, 42)
        Me.tbrGeneral.TabIndex = 0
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
        Me.Button2.Location = New System.Drawing.Point(606, 3)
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
        Me.Button3.Location = New System.Drawing.Point(635, 3)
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
        Me.PanelBody.Controls.Add(Me.txtNetAmt)
        Me.PanelBody.Controls.Add(Me.ButtonLoadAll)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.GroupBoxTotal)
        Me.PanelBody.Controls.Add(Me.TextBoxRemarks)
        Me.PanelBody.Controls.Add(Me.LabelRemarks)
        Me.PanelBody.Controls.Add(Me.LabelModeOfPayment)
        Me.PanelBody.Controls.Add(Me.GrdDtls)
        Me.PanelBody.Controls.Add(Me.GroupBox1)
        Me.PanelBody.Controls.Add(Me.TextBoxAmount)
        Me.PanelBody.Controls.Add(Me.LabelDate)
        Me.PanelBody.Controls.Add(Me.LabelAmount)
        Me.PanelBody.Controls.Add(Me.DateTimePickerDate)
        Me.PanelBody.Controls.Add(Me.GroupBoxSelect)
        Me.PanelBody.Controls.Add(Me.TextBoxDepositedBank)
        Me.PanelBody.Controls.Add(Me.LabelDepositedBank)
        Me.PanelBody.Controls.Add(Me.TextBoxNumber)
        Me.PanelBody.Controls.Add(Me.GroupBoxModeOfPayment)
        Me.PanelBody.Controls.Add(Me.LabelNumber)
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDelete)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(818, 331)
        Me.PanelBody.TabIndex = 0
        '
        'txtNetAmt
        '
        Me.txtNetAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmt.Enabled = False
        Me.txtNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtNetAmt.Location = New System.Drawing.Point(685, 294)
        Me.txtNetAmt.MaxLength = 10
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.ReadOnly = True
        Me.txtNetAmt.Size = New System.Drawing.Size(111, 21)
        Me.txtNetAmt.TabIndex = 15
        Me.txtNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButtonLoadAll
        '
        Me.ButtonLoadAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonLoadAll.Location = New System.Drawing.Point(396, 409)
        Me.ButtonLoadAll.Name = "ButtonLoadAll"
        Me.ButtonLoadAll.Size = New System.Drawing.Size(95, 34)
        Me.ButtonLoadAll.TabIndex = 12
        Me.ButtonLoadAll.Text = "Load All"
        Me.ButtonLoadAll.UseVisualStyleBackColor = True
        Me.ButtonLoadAll.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(596, 298)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Total Amount"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(59, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 8)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "*"
        '
        'GroupBoxTotal
        '
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxBillAmount)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxBalanceAmount)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxPayNow)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxAlreadyPaidAmount)
        Me.GroupBoxTotal.Controls.Add(Me.LabelMinus)
        Me.GroupBoxTotal.Controls.Add(Me.LabelPlus)
        Me.GroupBoxTotal.Controls.Add(Me.LabelEqual)
        Me.GroupBoxTotal.Controls.Add(Me.Label1BillAmount)
        Me.GroupBoxTotal.Controls.Add(Me.LabelBalanceAmount)
        Me.GroupBoxTotal.Controls.Add(Me.Label1PayNow)
        Me.GroupBoxTotal.Controls.Add(Me.Label1AlreadyPaidAmount)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxBank)
        Me.GroupBoxTotal.Controls.Add(Me.LabelBank)
        Me.GroupBoxTotal.Location = New System.Drawing.Point(88, 425)
        Me.GroupBoxTotal.Name = "GroupBoxTotal"
        Me.GroupBoxTotal.Size = New System.Drawing.Size(178, 51)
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
        'TextBoxPayNow
        '
        Me.TextBoxPayNow.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxPayNow.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPayNow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPayNow.Location = New System.Drawing.Point(306, 24)
        Me.TextBoxPayNow.MaxLength = 50
        Me.TextBoxPayNow.Name = "TextBoxPayNow"
        Me.TextBoxPayNow.ReadOnly = True
        Me.TextBoxPayNow.Size = New System.Drawing.Size(129, 20)
        Me.TextBoxPayNow.TabIndex = 0
        Me.TextBoxPayNow.TabStop = False
        Me.TextBoxPayNow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'TextBoxBank
        '
        Me.TextBoxBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBank.Location = New System.Drawing.Point(48, 24)
        Me.TextBoxBank.MaxLength = 50
        Me.TextBoxBank.Name = "TextBoxBank"
        Me.TextBoxBank.Size = New System.Drawing.Size(364, 20)
        Me.TextBoxBank.TabIndex = 9
        Me.TextBoxBank.Visible = False
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelBank.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(-70, 28)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(39, 13)
        Me.LabelBank.TabIndex = 0
        Me.LabelBank.Text = "Bank"
        Me.LabelBank.Visible = False
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxRemarks.Location = New System.Drawing.Point(80, 296)
        Me.TextBoxRemarks.MaxLength = 100
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(495, 21)
        Me.TextBoxRemarks.TabIndex = 4
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.LabelRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelRemarks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRemarks.Location = New System.Drawing.Point(2, 300)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(58, 15)
        Me.LabelRemarks.TabIndex = 0
        Me.LabelRemarks.Text = "Narration"
        '
        'LabelModeOfPayment
        '
        Me.LabelModeOfPayment.AutoSize = True
        Me.LabelModeOfPayment.BackColor = System.Drawing.Color.Transparent
        Me.LabelModeOfPayment.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModeOfPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelModeOfPayment.Location = New System.Drawing.Point(88, 418)
        Me.LabelModeOfPayment.Name = "LabelModeOfPayment"
        Me.LabelModeOfPayment.Size = New System.Drawing.Size(119, 13)
        Me.LabelModeOfPayment.TabIndex = 0
        Me.LabelModeOfPayment.Text = "Mode of Payment"
        Me.LabelModeOfPayment.Visible = False
        '
        'GrdDtls
        '
        Me.GrdDtls.DataSource = Nothing
        Me.GrdDtls.Location = New System.Drawing.Point(6, 73)
        Me.GrdDtls.Name = "GrdDtls"
        Me.GrdDtls.OcxState = CType(resources.GetObject("GrdDtls.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdDtls.Size = New System.Drawing.Size(804, 204)
        Me.GrdDtls.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerPostingDate)
        Me.GroupBox1.Controls.Add(Me.TxtCurBal)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.LabelNameError)
        Me.GroupBox1.Controls.Add(Me.txtBank)
        Me.GroupBox1.Controls.Add(Me.LabelReceiptDate)
        Me.GroupBox1.Controls.Add(Me.txtVoucherNo)
        Me.GroupBox1.Controls.Add(Me.LabelReceiptNo)
        Me.GroupBox1.Controls.Add(Me.LabelCustomerCode)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerReceiptDate)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(800, 68)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(429, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Posting Date"
        '
        'DateTimePickerPostingDate
        '
        Me.DateTimePickerPostingDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerPostingDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DateTimePickerPostingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerPostingDate.Location = New System.Drawing.Point(524, 13)
        Me.DateTimePickerPostingDate.Name = "DateTimePickerPostingDate"
        Me.DateTimePickerPostingDate.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePickerPostingDate.TabIndex = 0
        Me.DateTimePickerPostingDate.TabStop = False
        '
        'TxtCurBal
        '
        Me.TxtCurBal.BackColor = System.Drawing.SystemColors.Info
        Me.TxtCurBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCurBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TxtCurBal.Location = New System.Drawing.Point(524, 39)
        Me.TxtCurBal.MaxLength = 50
        Me.TxtCurBal.Name = "TxtCurBal"
        Me.TxtCurBal.ReadOnly = True
        Me.TxtCurBal.Size = New System.Drawing.Size(141, 21)
        Me.TxtCurBal.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(429, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Current Balance"
        '
        'LabelNameError
        '
        Me.LabelNameError.BackColor = System.Drawing.Color.Transparent
        Me.LabelNameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNameError.ForeColor = System.Drawing.Color.Red
        Me.LabelNameError.Location = New System.Drawing.Point(69, 34)
        Me.LabelNameError.Name = "LabelNameError"
        Me.LabelNameError.Size = New System.Drawing.Size(13, 8)
        Me.LabelNameError.TabIndex = 0
        Me.LabelNameError.Text = "*"
        '
        'txtBank
        '
        Me.txtBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtBank.Location = New System.Drawing.Point(86, 39)
        Me.txtBank.MaxLength = 100
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(321, 21)
        Me.txtBank.TabIndex = 1
        '
        'LabelReceiptDate
        '
        Me.LabelReceiptDate.AutoSize = True
        Me.LabelReceiptDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelReceiptDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptDate.Location = New System.Drawing.Point(235, 16)
        Me.LabelReceiptDate.Name = "LabelReceiptDate"
        Me.LabelReceiptDate.Size = New System.Drawing.Size(81, 15)
        Me.LabelReceiptDate.TabIndex = 0
        Me.LabelReceiptDate.Text = "Voucher Date"
        '
        'txtVoucherNo
        '
        Me.txtVoucherNo.BackColor = System.Drawing.SystemColors.Info
        Me.txtVoucherNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVoucherNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtVoucherNo.Location = New System.Drawing.Point(86, 13)
        Me.txtVoucherNo.MaxLength = 50
        Me.txtVoucherNo.Name = "txtVoucherNo"
        Me.txtVoucherNo.Size = New System.Drawing.Size(92, 21)
        Me.txtVoucherNo.TabIndex = 0
        '
        'LabelReceiptNo
        '
        Me.LabelReceiptNo.AutoSize = True
        Me.LabelReceiptNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelReceiptNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptNo.Location = New System.Drawing.Point(6, 16)
        Me.LabelReceiptNo.Name = "LabelReceiptNo"
        Me.LabelReceiptNo.Size = New System.Drawing.Size(71, 15)
        Me.LabelReceiptNo.TabIndex = 0
        Me.LabelReceiptNo.Text = "Voucher No"
        '
        'LabelCustomerCode
        '
        Me.LabelCustomerCode.AutoSize = True
        Me.LabelCustomerCode.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustomerCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelCustomerCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelCustomerCode.Location = New System.Drawing.Point(6, 42)
        Me.LabelCustomerCode.Name = "LabelCustomerCode"
        Me.LabelCustomerCode.Size = New System.Drawing.Size(66, 15)
        Me.LabelCustomerCode.TabIndex = 0
        Me.LabelCustomerCode.Text = "Cash/Bank"
        '
        'DateTimePickerReceiptDate
        '
        Me.DateTimePickerReceiptDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerReceiptDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DateTimePickerReceiptDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerReceiptDate.Location = New System.Drawing.Point(322, 13)
        Me.DateTimePickerReceiptDate.Name = "DateTimePickerReceiptDate"
        Me.DateTimePickerReceiptDate.Size = New System.Drawing.Size(85, 21)
        Me.DateTimePickerReceiptDate.TabIndex = 0
        Me.DateTimePickerReceiptDate.TabStop = False
        '
        'TextBoxAmount
        '
        Me.TextBoxAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAmount.Location = New System.Drawing.Point(350, 449)
        Me.TextBoxAmount.MaxLength = 10
        Me.TextBoxAmount.Name = "TextBoxAmount"
        Me.TextBoxAmount.Size = New System.Drawing.Size(121, 20)
        Me.TextBoxAmount.TabIndex = 4
        Me.TextBoxAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxAmount.Visible = False
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(680, 419)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(37, 13)
        Me.LabelDate.TabIndex = 0
        Me.LabelDate.Text = "Date"
        Me.LabelDate.Visible = False
        '
        'LabelAmount
        '
        Me.LabelAmount.AutoSize = True
        Me.LabelAmount.BackColor = System.Drawing.Color.Transparent
        Me.LabelAmount.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAmount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAmount.Location = New System.Drawing.Point(287, 453)
        Me.LabelAmount.Name = "LabelAmount"
        Me.LabelAmount.Size = New System.Drawing.Size(57, 13)
        Me.LabelAmount.TabIndex = 0
        Me.LabelAmount.Text = "Amount"
        Me.LabelAmount.Visible = False
        '
        'DateTimePickerDate
        '
        Me.DateTimePickerDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerDate.Location = New System.Drawing.Point(723, 415)
        Me.DateTimePickerDate.Name = "DateTimePickerDate"
        Me.DateTimePickerDate.Size = New System.Drawing.Size(85, 20)
        Me.DateTimePickerDate.TabIndex = 8
        Me.DateTimePickerDate.Visible = False
        '
        'GroupBoxSelect
        '
        Me.GroupBoxSelect.Controls.Add(Me.RadioButtonManual)
        Me.GroupBoxSelect.Controls.Add(Me.RadioButtonAutomatic)
        Me.GroupBoxSelect.Location = New System.Drawing.Point(535, 415)
        Me.GroupBoxSelect.Name = "GroupBoxSelect"
        Me.GroupBoxSelect.Size = New System.Drawing.Size(99, 58)
        Me.GroupBoxSelect.TabIndex = 5
        Me.GroupBoxSelect.TabStop = False
        Me.GroupBoxSelect.Text = "Select"
        Me.GroupBoxSelect.Visible = False
        '
        'RadioButtonManual
        '
        Me.RadioButtonManual.AutoSize = True
        Me.RadioButtonManual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonManual.Location = New System.Drawing.Point(6, 32)
        Me.RadioButtonManual.Name = "RadioButtonManual"
        Me.RadioButtonManual.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonManual.TabIndex = 0
        Me.RadioButtonManual.Text = "Manual"
        Me.RadioButtonManual.UseVisualStyleBackColor = True
        '
        'RadioButtonAutomatic
        '
        Me.RadioButtonAutomatic.AutoSize = True
        Me.RadioButtonAutomatic.Checked = True
        Me.RadioButtonAutomatic.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonAutomatic.Location = New System.Drawing.Point(6, 13)
        Me.RadioButtonAutomatic.Name = "RadioButtonAutomatic"
        Me.RadioButtonAutomatic.Size = New System.Drawing.Size(91, 17)
        Me.RadioButtonAutomatic.TabIndex = 6
        Me.RadioButtonAutomatic.TabStop = True
        Me.RadioButtonAutomatic.Text = "Automatic"
        Me.RadioButtonAutomatic.UseVisualStyleBackColor = True
        '
        'TextBoxDepositedBank
        '
        Me.TextBoxDepositedBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDepositedBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDepositedBank.Location = New System.Drawing.Point(208, 445)
        Me.TextBoxDepositedBank.MaxLength = 50
        Me.TextBoxDepositedBank.Name = "TextBoxDepositedBank"
        Me.TextBoxDepositedBank.Size = New System.Drawing.Size(600, 20)
        Me.TextBoxDepositedBank.TabIndex = 10
        Me.TextBoxDepositedBank.Visible = False
        '
        'LabelDepositedBank
        '
        Me.LabelDepositedBank.AutoSize = True
        Me.LabelDepositedBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelDepositedBank.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDepositedBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDepositedBank.Location = New System.Drawing.Point(88, 449)
        Me.LabelDepositedBank.Name = "LabelDepositedBank"
        Me.LabelDepositedBank.Size = New System.Drawing.Size(108, 13)
        Me.LabelDepositedBank.TabIndex = 0
        Me.LabelDepositedBank.Text = "Deposited Bank"
        Me.LabelDepositedBank.Visible = False
        '
        'TextBoxNumber
        '
        Me.TextBoxNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNumber.Location = New System.Drawing.Point(582, 416)
        Me.TextBoxNumber.MaxLength = 50
        Me.TextBoxNumber.Name = "TextBoxNumber"
        Me.TextBoxNumber.Size = New System.Drawing.Size(92, 20)
        Me.TextBoxNumber.TabIndex = 7
        Me.TextBoxNumber.Visible = False
        '
        'GroupBoxModeOfPayment
        '
        Me.GroupBoxModeOfPayment.Controls.Add(Me.RadioButtonDD)
        Me.GroupBoxModeOfPayment.Controls.Add(Me.RadioButtonCheque)
        Me.GroupBoxModeOfPayment.Controls.Add(Me.RadioButtonCash)
        Me.GroupBoxModeOfPayment.Location = New System.Drawing.Point(208, 406)
        Me.GroupBoxModeOfPayment.Name = "GroupBoxModeOfPayment"
        Me.GroupBoxModeOfPayment.Size = New System.Drawing.Size(278, 36)
        Me.GroupBoxModeOfPayment.TabIndex = 2
        Me.GroupBoxModeOfPayment.TabStop = False
        Me.GroupBoxModeOfPayment.Text = "Mode of Payment"
        Me.GroupBoxModeOfPayment.Visible = False
        '
        'RadioButtonDD
        '
        Me.RadioButtonDD.AutoSize = True
        Me.RadioButtonDD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonDD.Location = New System.Drawing.Point(188, 13)
        Me.RadioButtonDD.Name = "RadioButtonDD"
        Me.RadioButtonDD.Size = New System.Drawing.Size(43, 17)
        Me.RadioButtonDD.TabIndex = 0
        Me.RadioButtonDD.Text = "DD"
        Me.RadioButtonDD.UseVisualStyleBackColor = True
        '
        'RadioButtonCheque
        '
        Me.RadioButtonCheque.AutoSize = True
        Me.RadioButtonCheque.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCheque.Location = New System.Drawing.Point(109, 13)
        Me.RadioButtonCheque.Name = "RadioButtonCheque"
        Me.RadioButtonCheque.Size = New System.Drawing.Size(73, 17)
        Me.RadioButtonCheque.TabIndex = 0
        Me.RadioButtonCheque.Text = "Cheque"
        Me.RadioButtonCheque.UseVisualStyleBackColor = True
        '
        'RadioButtonCash
        '
        Me.RadioButtonCash.AutoSize = True
        Me.RadioButtonCash.Checked = True
        Me.RadioButtonCash.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCash.Location = New System.Drawing.Point(47, 13)
        Me.RadioButtonCash.Name = "RadioButtonCash"
        Me.RadioButtonCash.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonCash.TabIndex = 3
        Me.RadioButtonCash.TabStop = True
        Me.RadioButtonCash.Text = "Cash"
        Me.RadioButtonCash.UseVisualStyleBackColor = True
        '
        'LabelNumber
        '
        Me.LabelNumber.AutoSize = True
        Me.LabelNumber.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumber.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumber.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelNumber.Location = New System.Drawing.Point(515, 420)
        Me.LabelNumber.Name = "LabelNumber"
        Me.LabelNumber.Size = New System.Drawing.Size(58, 13)
        Me.LabelNumber.TabIndex = 0
        Me.LabelNumber.Text = "Number"
        Me.LabelNumber.Visible = False
        '
        'GroupBoxAddDelete
        '
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonRowDelete)
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonRowAdd)
        Me.GroupBoxAddDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDelete.Location = New System.Drawing.Point(462, 287)
        Me.GroupBoxAddDelete.Name = "GroupBoxAddDelete"
        Me.GroupBoxAddDelete.Size = New System.Drawing.Size(61, 36)
        Me.GroupBoxAddDelete.TabIndex = 0
        Me.GroupBoxAddDelete.TabStop = False
        Me.GroupBoxAddDelete.Visible = False
        '
        'ButtonRowDelete
        '
        Me.ButtonRowDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonRowDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRowDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRowDelete.ImageIndex = 8
        Me.ButtonRowDelete.ImageList = Me.imgIcon
        Me.ButtonRowDelete.Location = New System.Drawing.Point(31, 10)
        Me.ButtonRowDelete.Name = "ButtonRowDelete"
        Me.ButtonRowDelete.Size = New System.Drawing.Size(24, 21)
        Me.ButtonRowDelete.TabIndex = 0
        Me.ButtonRowDelete.TabStop = False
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
        'ButtonRowAdd
        '
        Me.ButtonRowAdd.BackColor = System.Drawing.Color.Transparent
        Me.ButtonRowAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRowAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ButtonRowAdd.ImageIndex = 7
        Me.ButtonRowAdd.ImageList = Me.imgIcon
        Me.ButtonRowAdd.Location = New System.Drawing.Point(3, 10)
        Me.ButtonRowAdd.Name = "ButtonRowAdd"
        Me.ButtonRowAdd.Size = New System.Drawing.Size(24, 21)
        Me.ButtonRowAdd.TabIndex = 0
        Me.ButtonRowAdd.TabStop = False
        Me.ButtonRowAdd.UseVisualStyleBackColor = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Orange
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.Button2)
        Me.panelFooter.Controls.Add(Me.Button3)
        Me.panelFooter.Location = New System.Drawing.Point(0, 374)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(818, 35)
        Me.panelFooter.TabIndex = 0
        '
        'FormContra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Orange
        Me.ClientSize = New System.Drawing.Size(818, 409)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(834, 447)
        Me.Name = "FormContra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounts->Contra"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxTotal.ResumeLayout(False)
        Me.GroupBoxTotal.PerformLayout()
        CType(Me.GrdDtls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxSelect.ResumeLayout(False)
        Me.GroupBoxSelect.PerformLayout()
        Me.GroupBoxModeOfPayment.ResumeLayout(False)
        Me.GroupBoxModeOfPayment.PerformLayout()
        Me.GroupBoxAddDelete.ResumeLayout(False)
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
