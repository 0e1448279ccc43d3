Namespace ELMEVEX
Partial Class FormPayment_Acc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPayment_Acc))
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.BtnUpdate = New System.Windows.Forms.Button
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
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.GrpChequeDtls = New System.Windows.Forms.GroupBox
        Me.CmbBankName = New System.Windows.Forms.ComboBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.lblErrorCheque = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtChequeNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DTPChequeNo = New System.Windows.Forms.DateTimePicker
        Me.lblChequeNo = New System.Windows.Forms.Label
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.GroupBoxAddDelete = New System.Windows.Forms.GroupBox
        Me.ButtonRowAdd = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonRowDelete = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PanelOnaccount = New System.Windows.Forms.Panel
        Me.LabelOnAccountValue = New System.Windows.Forms.Label
        Me.LabelOnaccount = New System.Windows.Forms.Label
        Me.Cmbpaymentmode = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbChq = New System.Windows.Forms.RadioButton
        Me.rbA4 = New System.Windows.Forms.RadioButton
        Me.lblLedgerBal = New System.Windows.Forms.Label
        Me.rbA5 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxBranchName = New System.Windows.Forms.TextBox
        Me.LblPayDate = New System.Windows.Forms.Label
        Me.DTPPayDate = New System.Windows.Forms.DateTimePicker
        Me.TxtPayReqNo = New System.Windows.Forms.TextBox
        Me.LblPayReqNo = New System.Windows.Forms.Label
        Me.lblPayError = New System.Windows.Forms.Label
        Me.TextBoxAmount = New System.Windows.Forms.TextBox
        Me.txtLedgerBal = New System.Windows.Forms.TextBox
        Me.txtActualAmt = New System.Windows.Forms.TextBox
        Me.txtCurBal = New System.Windows.Forms.TextBox
        Me.txtLedger = New System.Windows.Forms.TextBox
        Me.lblLedgerError = New System.Windows.Forms.Label
        Me.lblLedger = New System.Windows.Forms.Label
        Me.DateTimePickerPdcDate = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.CheckBoxPdc = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelBank = New System.Windows.Forms.Label
        Me.TextBoxBank = New System.Windows.Forms.TextBox
        Me.LabelReceiptDate = New System.Windows.Forms.Label
        Me.txtPaymentNo = New System.Windows.Forms.TextBox
        Me.LabelReceiptNo = New System.Windows.Forms.Label
        Me.DateTimePickerVoucherDate = New System.Windows.Forms.DateTimePicker
        Me.GroupBoxTotal = New System.Windows.Forms.GroupBox
        Me.TextBoxPaidAmount = New System.Windows.Forms.TextBox
        Me.TextBoxReceiptAmount = New System.Windows.Forms.TextBox
        Me.TextBoxBillAmount = New System.Windows.Forms.TextBox
        Me.TextBoxBalanceAmount = New System.Windows.Forms.TextBox
        Me.TextBoxAlreadyPaidAmount = New System.Windows.Forms.TextBox
        Me.LabelMinus = New System.Windows.Forms.Label
        Me.LabelPlus = New System.Windows.Forms.Label
        Me.LabelEqual = New System.Windows.Forms.Label
        Me.Label1BillAmount = New System.Windows.Forms.Label
        Me.LabelBalanceAmount = New System.Windows.Forms.Label
        Me.Label1PayNow = New System.Windows.Forms.Label
        Me.Label1AlreadyPaidAmount = New System.Windows.Forms.Label
        Me.txtChequeBank = New System.Windows.Forms.TextBox
        Me.ChkAgainstBill = New System.Windows.Forms.CheckBox
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GrpChequeDtls.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxAddDelete.SuspendLayout()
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
        Me.PanelHeader.Size = New System.Drawing.Size(814, 45)
        Me.PanelHeader.TabIndex = 13
        Me.PanelHeader.TabStop = True
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.Location = New System.Drawing.Point(350, 10)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(180, 24)
        Me.BtnUpdate.TabIndex = 21
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.UseVisualStyleBackColor = True
        Me.BtnUpdate.Visible = False
        '
        'BtnForward
        '
        Me.BtnForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnForward.Location = New System.Drawing.Point(683, 9)
        Me.BtnForward.Name = "BtnForward"
        Me.BtnForward.Size = New System.Drawing.Size(37, 24)
        Me.BtnForward.TabIndex = 16
        Me.BtnForward.Text = ">"
        Me.BtnForward.UseVisualStyleBackColor = True
        '
        'BtnBackward
        '
        Me.BtnBackward.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBackward.Location = New System.Drawing.Point(637, 9)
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
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(440, 9)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(189, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Accounts -> Payment"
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
        Me.tbrGeneral.Size = New System.Drawing.Size(812, 42)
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
        Me.Button2.Location = New System.Drawing.Point(504, 6)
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
        Me.Button3.Location = New System.Drawing.Point(533, 6)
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
        Me.PanelBody.Controls.Add(Me.TextBoxRemarks)
        Me.PanelBody.Controls.Add(Me.GrpChequeDtls)
        Me.PanelBody.Controls.Add(Me.GridDetails)
        Me.PanelBody.Controls.Add(Me.LabelRemarks)
        Me.PanelBody.Controls.Add(Me.GroupBoxAddDelete)
        Me.PanelBody.Controls.Add(Me.GroupBox1)
        Me.PanelBody.Controls.Add(Me.GroupBoxTotal)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(814, 432)
        Me.PanelBody.TabIndex = 0
        '
        'txtNetAmt
        '
        Me.txtNetAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmt.Location = New System.Drawing.Point(586, 370)
        Me.txtNetAmt.MaxLength = 50
        Me.txtNetAmt.Name = "txtNetAmt"
        Me.txtNetAmt.ReadOnly = True
        Me.txtNetAmt.Size = New System.Drawing.Size(126, 20)
        Me.txtNetAmt.TabIndex = 0
        Me.txtNetAmt.TabStop = False
        Me.txtNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRemarks.Location = New System.Drawing.Point(146, 370)
        Me.TextBoxRemarks.MaxLength = 100
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(434, 20)
        Me.TextBoxRemarks.TabIndex = 5
        '
        'GrpChequeDtls
        '
        Me.GrpChequeDtls.Controls.Add(Me.CmbBankName)
        Me.GrpChequeDtls.Controls.Add(Me.RadioButton2)
        Me.GrpChequeDtls.Controls.Add(Me.lblErrorCheque)
        Me.GrpChequeDtls.Controls.Add(Me.Label4)
        Me.GrpChequeDtls.Controls.Add(Me.txtChequeNo)
        Me.GrpChequeDtls.Controls.Add(Me.Label5)
        Me.GrpChequeDtls.Controls.Add(Me.DTPChequeNo)
        Me.GrpChequeDtls.Controls.Add(Me.lblChequeNo)
        Me.GrpChequeDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpChequeDtls.Location = New System.Drawing.Point(62, 388)
        Me.GrpChequeDtls.Name = "GrpChequeDtls"
        Me.GrpChequeDtls.Size = New System.Drawing.Size(791, 38)
        Me.GrpChequeDtls.TabIndex = 0
        Me.GrpChequeDtls.TabStop = False
        Me.GrpChequeDtls.Text = "Cheque Deatils"
        '
        'CmbBankName
        '
        Me.CmbBankName.FormattingEnabled = True
        Me.CmbBankName.Location = New System.Drawing.Point(106, 10)
        Me.CmbBankName.Name = "CmbBankName"
        Me.CmbBankName.Size = New System.Drawing.Size(189, 23)
        Me.CmbBankName.TabIndex = 0
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(-7, 45)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(100, 19)
        Me.RadioButton2.TabIndex = 68
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'lblErrorCheque
        '
        Me.lblErrorCheque.BackColor = System.Drawing.Color.Transparent
        Me.lblErrorCheque.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorCheque.ForeColor = System.Drawing.Color.Red
        Me.lblErrorCheque.Location = New System.Drawing.Point(89, 1)
        Me.lblErrorCheque.Name = "lblErrorCheque"
        Me.lblErrorCheque.Size = New System.Drawing.Size(13, 10)
        Me.lblErrorCheque.TabIndex = 66
        Me.lblErrorCheque.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(21, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Bank Name"
        '
        'txtChequeNo
        '
        Me.txtChequeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChequeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeNo.Location = New System.Drawing.Point(410, 14)
        Me.txtChequeNo.MaxLength = 50
        Me.txtChequeNo.Name = "txtChequeNo"
        Me.txtChequeNo.Size = New System.Drawing.Size(129, 20)
        Me.txtChequeNo.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(391, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 10)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "*"
        '
        'DTPChequeNo
        '
        Me.DTPChequeNo.CustomFormat = "dd/MM/yyyy"
        Me.DTPChequeNo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPChequeNo.Location = New System.Drawing.Point(545, 14)
        Me.DTPChequeNo.Name = "DTPChequeNo"
        Me.DTPChequeNo.Size = New System.Drawing.Size(84, 21)
        Me.DTPChequeNo.TabIndex = 0
        Me.DTPChequeNo.TabStop = False
        '
        'lblChequeNo
        '
        Me.lblChequeNo.AutoSize = True
        Me.lblChequeNo.BackColor = System.Drawing.Color.Transparent
        Me.lblChequeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChequeNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblChequeNo.Location = New System.Drawing.Point(325, 15)
        Me.lblChequeNo.Name = "lblChequeNo"
        Me.lblChequeNo.Size = New System.Drawing.Size(69, 15)
        Me.lblChequeNo.TabIndex = 0
        Me.lblChequeNo.Text = "Cheque No"
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(4, 113)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(804, 253)
        Me.GridDetails.TabIndex = 4
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.BackColor = System.Drawing.Color.Transparent
        Me.LabelRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelRemarks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRemarks.Location = New System.Drawing.Point(72, 372)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(58, 15)
        Me.LabelRemarks.TabIndex = 0
        Me.LabelRemarks.Text = "Narration"
        '
        'GroupBoxAddDelete
        '
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonRowAdd)
        Me.GroupBoxAddDelete.Controls.Add(Me.ButtonRowDelete)
        Me.GroupBoxAddDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBoxAddDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAddDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBoxAddDelete.Location = New System.Drawing.Point(3, 367)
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
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PanelOnaccount)
        Me.GroupBox1.Controls.Add(Me.Cmbpaymentmode)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.rbChq)
        Me.GroupBox1.Controls.Add(Me.rbA4)
        Me.GroupBox1.Controls.Add(Me.lblLedgerBal)
        Me.GroupBox1.Controls.Add(Me.rbA5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBoxBranchName)
        Me.GroupBox1.Controls.Add(Me.LblPayDate)
        Me.GroupBox1.Controls.Add(Me.DTPPayDate)
        Me.GroupBox1.Controls.Add(Me.TxtPayReqNo)
        Me.GroupBox1.Controls.Add(Me.LblPayReqNo)
        Me.GroupBox1.Controls.Add(Me.lblPayError)
        Me.GroupBox1.Controls.Add(Me.TextBoxAmount)
        Me.GroupBox1.Controls.Add(Me.txtLedgerBal)
        Me.GroupBox1.Controls.Add(Me.txtActualAmt)
        Me.GroupBox1.Controls.Add(Me.txtCurBal)
        Me.GroupBox1.Controls.Add(Me.txtLedger)
        Me.GroupBox1.Controls.Add(Me.lblLedgerError)
        Me.GroupBox1.Controls.Add(Me.lblLedger)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerPdcDate)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CheckBoxPdc)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelBank)
        Me.GroupBox1.Controls.Add(Me.TextBoxBank)
        Me.GroupBox1.Controls.Add(Me.LabelReceiptDate)
        Me.GroupBox1.Controls.Add(Me.txtPaymentNo)
        Me.GroupBox1.Controls.Add(Me.LabelReceiptNo)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerVoucherDate)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(769, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PanelOnaccount
        '
        Me.PanelOnaccount.Controls.Add(Me.LabelOnAccountValue)
        Me.PanelOnaccount.Controls.Add(Me.LabelOnaccount)
        Me.PanelOnaccount.Location = New System.Drawing.Point(612, 59)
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
        'Cmbpaymentmode
        '
        Me.Cmbpaymentmode.FormattingEnabled = True
        Me.Cmbpaymentmode.Location = New System.Drawing.Point(474, 88)
        Me.Cmbpaymentmode.Name = "Cmbpaymentmode"
        Me.Cmbpaymentmode.Size = New System.Drawing.Size(128, 21)
        Me.Cmbpaymentmode.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(373, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Pay Mode"
        '
        'rbChq
        '
        Me.rbChq.AutoSize = True
        Me.rbChq.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbChq.Location = New System.Drawing.Point(612, 33)
        Me.rbChq.Name = "rbChq"
        Me.rbChq.Size = New System.Drawing.Size(96, 19)
        Me.rbChq.TabIndex = 0
        Me.rbChq.TabStop = True
        Me.rbChq.Text = "Cheque Print"
        Me.rbChq.UseVisualStyleBackColor = True
        '
        'rbA4
        '
        Me.rbA4.AutoSize = True
        Me.rbA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbA4.Location = New System.Drawing.Point(681, 12)
        Me.rbA4.Name = "rbA4"
        Me.rbA4.Size = New System.Drawing.Size(67, 19)
        Me.rbA4.TabIndex = 0
        Me.rbA4.TabStop = True
        Me.rbA4.Text = "A4 Print"
        Me.rbA4.UseVisualStyleBackColor = True
        '
        'lblLedgerBal
        '
        Me.lblLedgerBal.AutoSize = True
        Me.lblLedgerBal.BackColor = System.Drawing.Color.Transparent
        Me.lblLedgerBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblLedgerBal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLedgerBal.Location = New System.Drawing.Point(384, 89)
        Me.lblLedgerBal.Name = "lblLedgerBal"
        Me.lblLedgerBal.Size = New System.Drawing.Size(94, 15)
        Me.lblLedgerBal.TabIndex = 0
        Me.lblLedgerBal.Text = "Ledger Balance"
        Me.lblLedgerBal.Visible = False
        '
        'rbA5
        '
        Me.rbA5.AutoSize = True
        Me.rbA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbA5.Location = New System.Drawing.Point(613, 12)
        Me.rbA5.Name = "rbA5"
        Me.rbA5.Size = New System.Drawing.Size(67, 19)
        Me.rbA5.TabIndex = 0
        Me.rbA5.TabStop = True
        Me.rbA5.Text = "A5 Print"
        Me.rbA5.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(373, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Current Balance"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Branch"
        '
        'TextBoxBranchName
        '
        Me.TextBoxBranchName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranchName.Location = New System.Drawing.Point(144, 89)
        Me.TextBoxBranchName.Name = "TextBoxBranchName"
        Me.TextBoxBranchName.ReadOnly = True
        Me.TextBoxBranchName.Size = New System.Drawing.Size(226, 20)
        Me.TextBoxBranchName.TabIndex = 4
        '
        'LblPayDate
        '
        Me.LblPayDate.AutoSize = True
        Me.LblPayDate.BackColor = System.Drawing.Color.Transparent
        Me.LblPayDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPayDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPayDate.Location = New System.Drawing.Point(227, 65)
        Me.LblPayDate.Name = "LblPayDate"
        Me.LblPayDate.Size = New System.Drawing.Size(33, 15)
        Me.LblPayDate.TabIndex = 0
        Me.LblPayDate.Text = "Date"
        '
        'DTPPayDate
        '
        Me.DTPPayDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPPayDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPPayDate.Location = New System.Drawing.Point(270, 63)
        Me.DTPPayDate.Name = "DTPPayDate"
        Me.DTPPayDate.Size = New System.Drawing.Size(82, 20)
        Me.DTPPayDate.TabIndex = 0
        Me.DTPPayDate.TabStop = False
        '
        'TxtPayReqNo
        '
        Me.TxtPayReqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPayReqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPayReqNo.Location = New System.Drawing.Point(144, 63)
        Me.TxtPayReqNo.MaxLength = 50
        Me.TxtPayReqNo.Name = "TxtPayReqNo"
        Me.TxtPayReqNo.Size = New System.Drawing.Size(79, 20)
        Me.TxtPayReqNo.TabIndex = 0
        '
        'LblPayReqNo
        '
        Me.LblPayReqNo.AutoSize = True
        Me.LblPayReqNo.BackColor = System.Drawing.Color.Transparent
        Me.LblPayReqNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPayReqNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LblPayReqNo.Location = New System.Drawing.Point(2, 65)
        Me.LblPayReqNo.Name = "LblPayReqNo"
        Me.LblPayReqNo.Size = New System.Drawing.Size(97, 15)
        Me.LblPayReqNo.TabIndex = 0
        Me.LblPayReqNo.Text = "Payment ReqNo"
        '
        'lblPayError
        '
        Me.lblPayError.BackColor = System.Drawing.Color.Transparent
        Me.lblPayError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayError.ForeColor = System.Drawing.Color.Red
        Me.lblPayError.Location = New System.Drawing.Point(126, 60)
        Me.lblPayError.Name = "lblPayError"
        Me.lblPayError.Size = New System.Drawing.Size(13, 8)
        Me.lblPayError.TabIndex = 0
        Me.lblPayError.Text = "*"
        '
        'TextBoxAmount
        '
        Me.TextBoxAmount.Enabled = False
        Me.TextBoxAmount.Location = New System.Drawing.Point(715, 58)
        Me.TextBoxAmount.Name = "TextBoxAmount"
        Me.TextBoxAmount.Size = New System.Drawing.Size(48, 20)
        Me.TextBoxAmount.TabIndex = 0
        Me.TextBoxAmount.Visible = False
        '
        'txtLedgerBal
        '
        Me.txtLedgerBal.BackColor = System.Drawing.SystemColors.Info
        Me.txtLedgerBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLedgerBal.Enabled = False
        Me.txtLedgerBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtLedgerBal.Location = New System.Drawing.Point(655, 64)
        Me.txtLedgerBal.MaxLength = 50
        Me.txtLedgerBal.Name = "txtLedgerBal"
        Me.txtLedgerBal.ReadOnly = True
        Me.txtLedgerBal.Size = New System.Drawing.Size(99, 21)
        Me.txtLedgerBal.TabIndex = 0
        '
        'txtActualAmt
        '
        Me.txtActualAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtActualAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActualAmt.Enabled = False
        Me.txtActualAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtActualAmt.Location = New System.Drawing.Point(655, 37)
        Me.txtActualAmt.MaxLength = 10
        Me.txtActualAmt.Name = "txtActualAmt"
        Me.txtActualAmt.ReadOnly = True
        Me.txtActualAmt.Size = New System.Drawing.Size(99, 21)
        Me.txtActualAmt.TabIndex = 0
        Me.txtActualAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtActualAmt.Visible = False
        '
        'txtCurBal
        '
        Me.txtCurBal.BackColor = System.Drawing.SystemColors.Info
        Me.txtCurBal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurBal.Location = New System.Drawing.Point(474, 38)
        Me.txtCurBal.MaxLength = 50
        Me.txtCurBal.Name = "txtCurBal"
        Me.txtCurBal.ReadOnly = True
        Me.txtCurBal.Size = New System.Drawing.Size(129, 20)
        Me.txtCurBal.TabIndex = 5
        '
        'txtLedger
        '
        Me.txtLedger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLedger.Location = New System.Drawing.Point(474, 62)
        Me.txtLedger.MaxLength = 50
        Me.txtLedger.Name = "txtLedger"
        Me.txtLedger.Size = New System.Drawing.Size(129, 20)
        Me.txtLedger.TabIndex = 2
        '
        'lblLedgerError
        '
        Me.lblLedgerError.BackColor = System.Drawing.Color.Transparent
        Me.lblLedgerError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLedgerError.ForeColor = System.Drawing.Color.Red
        Me.lblLedgerError.Location = New System.Drawing.Point(458, 65)
        Me.lblLedgerError.Name = "lblLedgerError"
        Me.lblLedgerError.Size = New System.Drawing.Size(13, 8)
        Me.lblLedgerError.TabIndex = 0
        Me.lblLedgerError.Text = "*"
        '
        'lblLedger
        '
        Me.lblLedger.AutoSize = True
        Me.lblLedger.BackColor = System.Drawing.Color.Transparent
        Me.lblLedger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLedger.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLedger.Location = New System.Drawing.Point(373, 65)
        Me.lblLedger.Name = "lblLedger"
        Me.lblLedger.Size = New System.Drawing.Size(46, 15)
        Me.lblLedger.TabIndex = 0
        Me.lblLedger.Text = "Ledger"
        '
        'DateTimePickerPdcDate
        '
        Me.DateTimePickerPdcDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerPdcDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DateTimePickerPdcDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerPdcDate.Location = New System.Drawing.Point(513, 12)
        Me.DateTimePickerPdcDate.Name = "DateTimePickerPdcDate"
        Me.DateTimePickerPdcDate.Size = New System.Drawing.Size(87, 21)
        Me.DateTimePickerPdcDate.TabIndex = 0
        Me.DateTimePickerPdcDate.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(440, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "PDC Date"
        '
        'CheckBoxPdc
        '
        Me.CheckBoxPdc.AutoSize = True
        Me.CheckBoxPdc.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxPdc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPdc.Location = New System.Drawing.Point(379, 14)
        Me.CheckBoxPdc.Name = "CheckBoxPdc"
        Me.CheckBoxPdc.Size = New System.Drawing.Size(51, 19)
        Me.CheckBoxPdc.TabIndex = 6
        Me.CheckBoxPdc.Text = "PDC"
        Me.CheckBoxPdc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(127, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 8)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*"
        '
        'LabelBank
        '
        Me.LabelBank.AutoSize = True
        Me.LabelBank.BackColor = System.Drawing.Color.Transparent
        Me.LabelBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBank.Location = New System.Drawing.Point(7, 41)
        Me.LabelBank.Name = "LabelBank"
        Me.LabelBank.Size = New System.Drawing.Size(66, 15)
        Me.LabelBank.TabIndex = 0
        Me.LabelBank.Text = "Cash/Bank"
        '
        'TextBoxBank
        '
        Me.TextBoxBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBank.Location = New System.Drawing.Point(144, 38)
        Me.TextBoxBank.MaxLength = 50
        Me.TextBoxBank.Name = "TextBoxBank"
        Me.TextBoxBank.Size = New System.Drawing.Size(226, 20)
        Me.TextBoxBank.TabIndex = 1
        '
        'LabelReceiptDate
        '
        Me.LabelReceiptDate.AutoSize = True
        Me.LabelReceiptDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReceiptDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptDate.Location = New System.Drawing.Point(248, 15)
        Me.LabelReceiptDate.Name = "LabelReceiptDate"
        Me.LabelReceiptDate.Size = New System.Drawing.Size(33, 15)
        Me.LabelReceiptDate.TabIndex = 0
        Me.LabelReceiptDate.Text = "Date"
        '
        'txtPaymentNo
        '
        Me.txtPaymentNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPaymentNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaymentNo.Location = New System.Drawing.Point(144, 13)
        Me.txtPaymentNo.MaxLength = 50
        Me.txtPaymentNo.Name = "txtPaymentNo"
        Me.txtPaymentNo.Size = New System.Drawing.Size(101, 20)
        Me.txtPaymentNo.TabIndex = 0
        '
        'LabelReceiptNo
        '
        Me.LabelReceiptNo.AutoSize = True
        Me.LabelReceiptNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelReceiptNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReceiptNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelReceiptNo.Location = New System.Drawing.Point(2, 17)
        Me.LabelReceiptNo.Name = "LabelReceiptNo"
        Me.LabelReceiptNo.Size = New System.Drawing.Size(71, 15)
        Me.LabelReceiptNo.TabIndex = 0
        Me.LabelReceiptNo.Text = "Voucher No"
        '
        'DateTimePickerVoucherDate
        '
        Me.DateTimePickerVoucherDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerVoucherDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerVoucherDate.Location = New System.Drawing.Point(285, 13)
        Me.DateTimePickerVoucherDate.Name = "DateTimePickerVoucherDate"
        Me.DateTimePickerVoucherDate.Size = New System.Drawing.Size(85, 20)
        Me.DateTimePickerVoucherDate.TabIndex = 0
        Me.DateTimePickerVoucherDate.TabStop = False
        '
        'GroupBoxTotal
        '
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxPaidAmount)
        Me.GroupBoxTotal.Controls.Add(Me.TextBoxReceiptAmount)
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
        Me.GroupBoxTotal.Location = New System.Drawing.Point(57, 440)
        Me.GroupBoxTotal.Name = "GroupBoxTotal"
        Me.GroupBoxTotal.Size = New System.Drawing.Size(593, 7)
        Me.GroupBoxTotal.TabIndex = 0
        Me.GroupBoxTotal.TabStop = False
        Me.GroupBoxTotal.Text = "Total"
        Me.GroupBoxTotal.Visible = False
        '
        'TextBoxPaidAmount
        '
        Me.TextBoxPaidAmount.Enabled = False
        Me.TextBoxPaidAmount.Location = New System.Drawing.Point(442, -4)
        Me.TextBoxPaidAmount.Name = "TextBoxPaidAmount"
        Me.TextBoxPaidAmount.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxPaidAmount.TabIndex = 2
        Me.TextBoxPaidAmount.Visible = False
        '
        'TextBoxReceiptAmount
        '
        Me.TextBoxReceiptAmount.Enabled = False
        Me.TextBoxReceiptAmount.Location = New System.Drawing.Point(411, -5)
        Me.TextBoxReceiptAmount.Name = "TextBoxReceiptAmount"
        Me.TextBoxReceiptAmount.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxReceiptAmount.TabIndex = 1
        Me.TextBoxReceiptAmount.Visible = False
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
        'txtChequeBank
        '
        Me.txtChequeBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtChequeBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChequeBank.Location = New System.Drawing.Point(170, 2)
        Me.txtChequeBank.MaxLength = 50
        Me.txtChequeBank.Name = "txtChequeBank"
        Me.txtChequeBank.Size = New System.Drawing.Size(205, 20)
        Me.txtChequeBank.TabIndex = 15
        Me.txtChequeBank.Visible = False
        '
        'ChkAgainstBill
        '
        Me.ChkAgainstBill.AutoSize = True
        Me.ChkAgainstBill.Enabled = False
        Me.ChkAgainstBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ChkAgainstBill.Location = New System.Drawing.Point(593, 9)
        Me.ChkAgainstBill.Name = "ChkAgainstBill"
        Me.ChkAgainstBill.Size = New System.Drawing.Size(125, 19)
        Me.ChkAgainstBill.TabIndex = 61
        Me.ChkAgainstBill.Text = "Post Date Cheque"
        Me.ChkAgainstBill.UseVisualStyleBackColor = True
        Me.ChkAgainstBill.Visible = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.GroupBox3)
        Me.panelFooter.Controls.Add(Me.Button2)
        Me.panelFooter.Controls.Add(Me.ChkAgainstBill)
        Me.panelFooter.Controls.Add(Me.Button3)
        Me.panelFooter.Controls.Add(Me.txtChequeBank)
        Me.panelFooter.Location = New System.Drawing.Point(0, 475)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(814, 41)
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
        Me.GroupBox3.Location = New System.Drawing.Point(7, -13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(684, 64)
        Me.GroupBox3.TabIndex = 62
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
        'FormPayment_Acc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(814, 515)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(1000, 700)
        Me.Name = "FormPayment_Acc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounts Payment"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GrpChequeDtls.ResumeLayout(False)
        Me.GrpChequeDtls.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAddDelete.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelOnaccount.ResumeLayout(False)
        Me.PanelOnaccount.PerformLayout()
        Me.GroupBoxTotal.ResumeLayout(False)
        Me.GroupBoxTotal.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
