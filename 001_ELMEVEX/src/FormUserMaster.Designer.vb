Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUserMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelHeader = New System.Windows.Forms.Panel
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
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.TextBoxCreditPassword = New System.Windows.Forms.TextBox
        Me.LblCreditPassword = New System.Windows.Forms.Label
        Me.CheckBoxCreditAccess = New System.Windows.Forms.CheckBox
        Me.CbkPaymentFollowUpAlert = New System.Windows.Forms.CheckBox
        Me.txtMobileNo = New System.Windows.Forms.TextBox
        Me.lblMobileNo = New System.Windows.Forms.Label
        Me.txtPhoneNo = New System.Windows.Forms.TextBox
        Me.lblPhoneNo = New System.Windows.Forms.Label
        Me.cbkSalesInvAlert = New System.Windows.Forms.CheckBox
        Me.ChckAlertLogin = New System.Windows.Forms.CheckBox
        Me.ChckAuUser = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BranchRadioNO = New System.Windows.Forms.RadioButton
        Me.BranchRadioYes = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.ChkSalesMan = New System.Windows.Forms.CheckBox
        Me.ChkSpecialUser = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadiobuttonNo = New System.Windows.Forms.RadioButton
        Me.RadiobuttonYes = New System.Windows.Forms.RadioButton
        Me.ChkAdmin = New System.Windows.Forms.CheckBox
        Me.CheckboxActiveuser = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelBuyerlog = New System.Windows.Forms.Label
        Me.TextBoxEmailid = New System.Windows.Forms.TextBox
        Me.LabelEmail = New System.Windows.Forms.Label
        Me.TextBoxDesignation = New System.Windows.Forms.TextBox
        Me.LabelDesignation = New System.Windows.Forms.Label
        Me.TextBoxDepartment = New System.Windows.Forms.TextBox
        Me.LabelDepartment = New System.Windows.Forms.Label
        Me.TextboxPassword = New System.Windows.Forms.TextBox
        Me.LabelAddress2 = New System.Windows.Forms.Label
        Me.TextboxName = New System.Windows.Forms.TextBox
        Me.LabelName = New System.Windows.Forms.Label
        Me.TextboxCode = New System.Windows.Forms.TextBox
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(574, 47)
        Me.PanelHeader.TabIndex = 35
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(357, 12)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(152, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "User Registration"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(572, 42)
        Me.tbrGeneral.TabIndex = 0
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
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.TextBoxCreditPassword)
        Me.PanelBody.Controls.Add(Me.LblCreditPassword)
        Me.PanelBody.Controls.Add(Me.Label6)
        Me.PanelBody.Controls.Add(Me.CheckBoxCreditAccess)
        Me.PanelBody.Controls.Add(Me.CbkPaymentFollowUpAlert)
        Me.PanelBody.Controls.Add(Me.txtMobileNo)
        Me.PanelBody.Controls.Add(Me.lblMobileNo)
        Me.PanelBody.Controls.Add(Me.txtPhoneNo)
        Me.PanelBody.Controls.Add(Me.lblPhoneNo)
        Me.PanelBody.Controls.Add(Me.cbkSalesInvAlert)
        Me.PanelBody.Controls.Add(Me.ChckAlertLogin)
        Me.PanelBody.Controls.Add(Me.ChckAuUser)
        Me.PanelBody.Controls.Add(Me.GroupBox2)
        Me.PanelBody.Controls.Add(Me.Label5)
        Me.PanelBody.Controls.Add(Me.ChkSalesMan)
        Me.PanelBody.Controls.Add(Me.ChkSpecialUser)
        Me.PanelBody.Controls.Add(Me.Label4)
        Me.PanelBody.Controls.Add(Me.Label3)
        Me.PanelBody.Controls.Add(Me.Label2)
        Me.PanelBody.Controls.Add(Me.GroupBox1)
        Me.PanelBody.Controls.Add(Me.ChkAdmin)
        Me.PanelBody.Controls.Add(Me.CheckboxActiveuser)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.LabelBuyerlog)
        Me.PanelBody.Controls.Add(Me.TextBoxEmailid)
        Me.PanelBody.Controls.Add(Me.LabelEmail)
        Me.PanelBody.Controls.Add(Me.TextBoxDesignation)
        Me.PanelBody.Controls.Add(Me.LabelDesignation)
        Me.PanelBody.Controls.Add(Me.TextBoxDepartment)
        Me.PanelBody.Controls.Add(Me.LabelDepartment)
        Me.PanelBody.Controls.Add(Me.TextboxPassword)
        Me.PanelBody.Controls.Add(Me.LabelAddress2)
        Me.PanelBody.Controls.Add(Me.TextboxName)
        Me.PanelBody.Controls.Add(Me.LabelName)
        Me.PanelBody.Controls.Add(Me.TextboxCode)
        Me.PanelBody.Location = New System.Drawing.Point(0, 46)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(574, 213)
        Me.PanelBody.TabIndex = 0
        '
        'TextBoxCreditPassword
        '
        Me.TextBoxCreditPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCreditPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCreditPassword.Location = New System.Drawing.Point(419, 165)
        Me.TextBoxCreditPassword.MaxLength = 10
        Me.TextBoxCreditPassword.Name = "TextBoxCreditPassword"
        Me.TextBoxCreditPassword.Size = New System.Drawing.Size(152, 21)
        Me.TextBoxCreditPassword.TabIndex = 26
        '
        'LblCreditPassword
        '
        Me.LblCreditPassword.AutoSize = True
        Me.LblCreditPassword.BackColor = System.Drawing.Color.Transparent
        Me.LblCreditPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCreditPassword.ForeColor = System.Drawing.Color.Navy
        Me.LblCreditPassword.Location = New System.Drawing.Point(325, 169)
        Me.LblCreditPassword.Name = "LblCreditPassword"
        Me.LblCreditPassword.Size = New System.Drawing.Size(96, 15)
        Me.LblCreditPassword.TabIndex = 25
        Me.LblCreditPassword.Text = "Credit Password"
        '
        'CheckBoxCreditAccess
        '
        Me.CheckBoxCreditAccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCreditAccess.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxCreditAccess.Location = New System.Drawing.Point(466, 126)
        Me.CheckBoxCreditAccess.Name = "CheckBoxCreditAccess"
        Me.CheckBoxCreditAccess.Size = New System.Drawing.Size(107, 24)
        Me.CheckBoxCreditAccess.TabIndex = 24
        Me.CheckBoxCreditAccess.Text = "Credit Access"
        Me.CheckBoxCreditAccess.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CbkPaymentFollowUpAlert
        '
        Me.CbkPaymentFollowUpAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CbkPaymentFollowUpAlert.ForeColor = System.Drawing.Color.Navy
        Me.CbkPaymentFollowUpAlert.Location = New System.Drawing.Point(252, 184)
        Me.CbkPaymentFollowUpAlert.Name = "CbkPaymentFollowUpAlert"
        Me.CbkPaymentFollowUpAlert.Size = New System.Drawing.Size(156, 24)
        Me.CbkPaymentFollowUpAlert.TabIndex = 23
        Me.CbkPaymentFollowUpAlert.Text = "Payment FollowUp Alert"
        Me.CbkPaymentFollowUpAlert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobileNo.Location = New System.Drawing.Point(106, 162)
        Me.txtMobileNo.MaxLength = 50
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.Size = New System.Drawing.Size(218, 21)
        Me.txtMobileNo.TabIndex = 22
        '
        'lblMobileNo
        '
        Me.lblMobileNo.AutoSize = True
        Me.lblMobileNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMobileNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMobileNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMobileNo.Location = New System.Drawing.Point(6, 164)
        Me.lblMobileNo.Name = "lblMobileNo"
        Me.lblMobileNo.Size = New System.Drawing.Size(64, 15)
        Me.lblMobileNo.TabIndex = 21
        Me.lblMobileNo.Text = "Mobile No"
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneNo.Location = New System.Drawing.Point(106, 137)
        Me.txtPhoneNo.MaxLength = 50
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(218, 21)
        Me.txtPhoneNo.TabIndex = 20
        '
        'lblPhoneNo
        '
        Me.lblPhoneNo.AutoSize = True
        Me.lblPhoneNo.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPhoneNo.Location = New System.Drawing.Point(6, 138)
        Me.lblPhoneNo.Name = "lblPhoneNo"
        Me.lblPhoneNo.Size = New System.Drawing.Size(62, 15)
        Me.lblPhoneNo.TabIndex = 19
        Me.lblPhoneNo.Text = "Phone No"
        '
        'cbkSalesInvAlert
        '
        Me.cbkSalesInvAlert.Checked = True
        Me.cbkSalesInvAlert.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbkSalesInvAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbkSalesInvAlert.ForeColor = System.Drawing.Color.Navy
        Me.cbkSalesInvAlert.Location = New System.Drawing.Point(107, 185)
        Me.cbkSalesInvAlert.Name = "cbkSalesInvAlert"
        Me.cbkSalesInvAlert.Size = New System.Drawing.Size(128, 24)
        Me.cbkSalesInvAlert.TabIndex = 18
        Me.cbkSalesInvAlert.Text = "Sales Invoice Alert"
        Me.cbkSalesInvAlert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChckAlertLogin
        '
        Me.ChckAlertLogin.Checked = True
        Me.ChckAlertLogin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChckAlertLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckAlertLogin.ForeColor = System.Drawing.Color.Navy
        Me.ChckAlertLogin.Location = New System.Drawing.Point(340, 144)
        Me.ChckAlertLogin.Name = "ChckAlertLogin"
        Me.ChckAlertLogin.Size = New System.Drawing.Size(225, 24)
        Me.ChckAlertLogin.TabIndex = 17
        Me.ChckAlertLogin.Text = "Transaction Alert at Login"
        '
        'ChckAuUser
        '
        Me.ChckAuUser.Checked = True
        Me.ChckAuUser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChckAuUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChckAuUser.ForeColor = System.Drawing.Color.Navy
        Me.ChckAuUser.Location = New System.Drawing.Point(340, 125)
        Me.ChckAuUser.Name = "ChckAuUser"
        Me.ChckAuUser.Size = New System.Drawing.Size(120, 24)
        Me.ChckAuUser.TabIndex = 16
        Me.ChckAuUser.Text = "Authorized User"
        Me.ChckAuUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BranchRadioNO)
        Me.GroupBox2.Controls.Add(Me.BranchRadioYes)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(428, 45)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 31)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'BranchRadioNO
        '
        Me.BranchRadioNO.Checked = True
        Me.BranchRadioNO.Enabled = False
        Me.BranchRadioNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchRadioNO.ForeColor = System.Drawing.Color.Navy
        Me.BranchRadioNO.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.BranchRadioNO.Location = New System.Drawing.Point(79, 9)
        Me.BranchRadioNO.Name = "BranchRadioNO"
        Me.BranchRadioNO.Size = New System.Drawing.Size(48, 18)
        Me.BranchRadioNO.TabIndex = 9
        Me.BranchRadioNO.TabStop = True
        Me.BranchRadioNO.Text = "No"
        Me.BranchRadioNO.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BranchRadioYes
        '
        Me.BranchRadioYes.Enabled = False
        Me.BranchRadioYes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BranchRadioYes.ForeColor = System.Drawing.Color.Navy
        Me.BranchRadioYes.Location = New System.Drawing.Point(8, 9)
        Me.BranchRadioYes.Name = "BranchRadioYes"
        Me.BranchRadioYes.Size = New System.Drawing.Size(48, 18)
        Me.BranchRadioYes.TabIndex = 8
        Me.BranchRadioYes.Text = "Yes"
        Me.BranchRadioYes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(338, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Branch Log"
        '
        'ChkSalesMan
        '
        Me.ChkSalesMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSalesMan.ForeColor = System.Drawing.Color.Navy
        Me.ChkSalesMan.Location = New System.Drawing.Point(465, 29)
        Me.ChkSalesMan.Name = "ChkSalesMan"
        Me.ChkSalesMan.Size = New System.Drawing.Size(100, 20)
        Me.ChkSalesMan.TabIndex = 5
        Me.ChkSalesMan.Text = "Sales Man"
        '
        'ChkSpecialUser
        '
        Me.ChkSpecialUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkSpecialUser.ForeColor = System.Drawing.Color.Navy
        Me.ChkSpecialUser.Location = New System.Drawing.Point(341, 29)
        Me.ChkSpecialUser.Name = "ChkSpecialUser"
        Me.ChkSpecialUser.Size = New System.Drawing.Size(108, 20)
        Me.ChkSpecialUser.TabIndex = 4
        Me.ChkSpecialUser.Text = "Special User"
        Me.ChkSpecialUser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(89, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(89, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(89, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "*"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadiobuttonNo)
        Me.GroupBox1.Controls.Add(Me.RadiobuttonYes)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(428, 75)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(139, 30)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'RadiobuttonNo
        '
        Me.RadiobuttonNo.Checked = True
        Me.RadiobuttonNo.Enabled = False
        Me.RadiobuttonNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadiobuttonNo.ForeColor = System.Drawing.Color.Navy
        Me.RadiobuttonNo.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.RadiobuttonNo.Location = New System.Drawing.Point(79, 9)
        Me.RadiobuttonNo.Name = "RadiobuttonNo"
        Me.RadiobuttonNo.Size = New System.Drawing.Size(48, 16)
        Me.RadiobuttonNo.TabIndex = 13
        Me.RadiobuttonNo.TabStop = True
        Me.RadiobuttonNo.Text = "No"
        Me.RadiobuttonNo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RadiobuttonYes
        '
        Me.RadiobuttonYes.Enabled = False
        Me.RadiobuttonYes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadiobuttonYes.ForeColor = System.Drawing.Color.Navy
        Me.RadiobuttonYes.Location = New System.Drawing.Point(8, 9)
        Me.RadiobuttonYes.Name = "RadiobuttonYes"
        Me.RadiobuttonYes.Size = New System.Drawing.Size(48, 16)
        Me.RadiobuttonYes.TabIndex = 12
        Me.RadiobuttonYes.Text = "Yes"
        Me.RadiobuttonYes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChkAdmin
        '
        Me.ChkAdmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAdmin.ForeColor = System.Drawing.Color.Navy
        Me.ChkAdmin.Location = New System.Drawing.Point(466, 106)
        Me.ChkAdmin.Name = "ChkAdmin"
        Me.ChkAdmin.Size = New System.Drawing.Size(100, 24)
        Me.ChkAdmin.TabIndex = 0
        Me.ChkAdmin.Text = "Admin User"
        Me.ChkAdmin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkAdmin.Visible = False
        '
        'CheckboxActiveuser
        '
        Me.CheckboxActiveuser.Checked = True
        Me.CheckboxActiveuser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckboxActiveuser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckboxActiveuser.ForeColor = System.Drawing.Color.Navy
        Me.CheckboxActiveuser.Location = New System.Drawing.Point(341, 106)
        Me.CheckboxActiveuser.Name = "CheckboxActiveuser"
        Me.CheckboxActiveuser.Size = New System.Drawing.Size(119, 24)
        Me.CheckboxActiveuser.TabIndex = 15
        Me.CheckboxActiveuser.Text = "User Active"
        Me.CheckboxActiveuser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(89, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "*"
        '
        'LabelBuyerlog
        '
        Me.LabelBuyerlog.AutoSize = True
        Me.LabelBuyerlog.BackColor = System.Drawing.Color.Transparent
        Me.LabelBuyerlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyerlog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelBuyerlog.Location = New System.Drawing.Point(338, 83)
        Me.LabelBuyerlog.Name = "LabelBuyerlog"
        Me.LabelBuyerlog.Size = New System.Drawing.Size(84, 15)
        Me.LabelBuyerlog.TabIndex = 0
        Me.LabelBuyerlog.Text = "Customer Log"
        '
        'TextBoxEmailid
        '
        Me.TextBoxEmailid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEmailid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEmailid.Location = New System.Drawing.Point(106, 113)
        Me.TextBoxEmailid.MaxLength = 50
        Me.TextBoxEmailid.Name = "TextBoxEmailid"
        Me.TextBoxEmailid.Size = New System.Drawing.Size(218, 21)
        Me.TextBoxEmailid.TabIndex = 14
        '
        'LabelEmail
        '
        Me.LabelEmail.AutoSize = True
        Me.LabelEmail.BackColor = System.Drawing.Color.Transparent
        Me.LabelEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelEmail.Location = New System.Drawing.Point(6, 116)
        Me.LabelEmail.Name = "LabelEmail"
        Me.LabelEmail.Size = New System.Drawing.Size(64, 15)
        Me.LabelEmail.TabIndex = 0
        Me.LabelEmail.Text = "E - Mail ID"
        '
        'TextBoxDesignation
        '
        Me.TextBoxDesignation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDesignation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDesignation.Location = New System.Drawing.Point(106, 86)
        Me.TextBoxDesignation.MaxLength = 20
        Me.TextBoxDesignation.Name = "TextBoxDesignation"
        Me.TextBoxDesignation.Size = New System.Drawing.Size(218, 21)
        Me.TextBoxDesignation.TabIndex = 10
        '
        'LabelDesignation
        '
        Me.LabelDesignation.AutoSize = True
        Me.LabelDesignation.BackColor = System.Drawing.Color.Transparent
        Me.LabelDesignation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDesignation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDesignation.Location = New System.Drawing.Point(6, 90)
        Me.LabelDesignation.Name = "LabelDesignation"
        Me.LabelDesignation.Size = New System.Drawing.Size(73, 15)
        Me.LabelDesignation.TabIndex = 0
        Me.LabelDesignation.Text = "Designation"
        '
        'TextBoxDepartment
        '
        Me.TextBoxDepartment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDepartment.Location = New System.Drawing.Point(106, 60)
        Me.TextBoxDepartment.MaxLength = 20
        Me.TextBoxDepartment.Name = "TextBoxDepartment"
        Me.TextBoxDepartment.Size = New System.Drawing.Size(218, 21)
        Me.TextBoxDepartment.TabIndex = 6
        '
        'LabelDepartment
        '
        Me.LabelDepartment.AutoSize = True
        Me.LabelDepartment.BackColor = System.Drawing.Color.Transparent
        Me.LabelDepartment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDepartment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDepartment.Location = New System.Drawing.Point(6, 64)
        Me.LabelDepartment.Name = "LabelDepartment"
        Me.LabelDepartment.Size = New System.Drawing.Size(72, 15)
        Me.LabelDepartment.TabIndex = 0
        Me.LabelDepartment.Text = "Department"
        '
        'TextboxPassword
        '
        Me.TextboxPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxPassword.Location = New System.Drawing.Point(106, 33)
        Me.TextboxPassword.MaxLength = 10
        Me.TextboxPassword.Name = "TextboxPassword"
        Me.TextboxPassword.Size = New System.Drawing.Size(218, 21)
        Me.TextboxPassword.TabIndex = 3
        Me.TextboxPassword.UseSystemPasswordChar = True
        '
        'LabelAddress2
        '
        Me.LabelAddress2.AutoSize = True
        Me.LabelAddress2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAddress2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAddress2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAddress2.Location = New System.Drawing.Point(6, 37)
        Me.LabelAddress2.Name = "LabelAddress2"
        Me.LabelAddress2.Size = New System.Drawing.Size(61, 15)
        Me.LabelAddress2.TabIndex = 0
        Me.LabelAddress2.Text = "Password"
        '
        'TextboxName
        '
        Me.TextboxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxName.Location = New System.Drawing.Point(341, 8)
        Me.TextboxName.MaxLength = 50
        Me.TextboxName.Name = "TextboxName"
        Me.TextboxName.Size = New System.Drawing.Size(225, 21)
        Me.TextboxName.TabIndex = 2
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.BackColor = System.Drawing.Color.Transparent
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelName.Location = New System.Drawing.Point(6, 12)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(79, 15)
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Code / Name"
        '
        'TextboxCode
        '
        Me.TextboxCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextboxCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxCode.Location = New System.Drawing.Point(106, 8)
        Me.TextboxCode.MaxLength = 8
        Me.TextboxCode.Name = "TextboxCode"
        Me.TextboxCode.Size = New System.Drawing.Size(218, 21)
        Me.TextboxCode.TabIndex = 1
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 258)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(574, 32)
        Me.panelFooter.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(404, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "*"
        Me.Label6.Visible = False
        '
        'FormUserMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(574, 301)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(750, 400)
        Me.Name = "FormUserMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Registration"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents TextBoxEmailid As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Private WithEvents TextBoxDesignation As System.Windows.Forms.TextBox
    Friend WithEvents LabelDesignation As System.Windows.Forms.Label
    Private WithEvents TextBoxDepartment As System.Windows.Forms.TextBox
    Friend WithEvents LabelDepartment As System.Windows.Forms.Label
    Private WithEvents TextboxPassword As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Private WithEvents TextboxName As System.Windows.Forms.TextBox
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Private WithEvents TextboxCode As System.Windows.Forms.TextBox
    Friend WithEvents CheckboxActiveuser As System.Windows.Forms.CheckBox
    Friend WithEvents LabelBuyerlog As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadiobuttonNo As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobuttonYes As System.Windows.Forms.RadioButton
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkSpecialUser As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSalesMan As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BranchRadioNO As System.Windows.Forms.RadioButton
    Friend WithEvents BranchRadioYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents ChckAlertLogin As System.Windows.Forms.CheckBox
    Friend WithEvents ChckAuUser As System.Windows.Forms.CheckBox
    Friend WithEvents cbkSalesInvAlert As System.Windows.Forms.CheckBox
    Private WithEvents txtMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents lblMobileNo As System.Windows.Forms.Label
    Private WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneNo As System.Windows.Forms.Label
    Friend WithEvents CbkPaymentFollowUpAlert As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCreditAccess As System.Windows.Forms.CheckBox
    Private WithEvents TextBoxCreditPassword As System.Windows.Forms.TextBox
    Friend WithEvents LblCreditPassword As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
