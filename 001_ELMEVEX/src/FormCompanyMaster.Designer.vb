Namespace ELMEVEX
Partial Public Class FormCompanyMaster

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

    ' Plain layout: the header with the toolbar, then the fields in three columns of label and box.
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
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.LabelName = New System.Windows.Forms.Label
        Me.TextboxName = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBoxCode = New System.Windows.Forms.TextBox
        Me.LabelContactPerson = New System.Windows.Forms.Label
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox
        Me.LabelAddress1 = New System.Windows.Forms.Label
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox
        Me.LabelAddress2 = New System.Windows.Forms.Label
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox
        Me.LabelAreaCode = New System.Windows.Forms.Label
        Me.TextBoxAreaCode = New System.Windows.Forms.TextBox
        Me.LabelCity = New System.Windows.Forms.Label
        Me.CmbCity = New System.Windows.Forms.ComboBox
        Me.LabelZipCode = New System.Windows.Forms.Label
        Me.TextBoxZipCode = New System.Windows.Forms.TextBox
        Me.LabelState = New System.Windows.Forms.Label
        Me.CmbState = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtStateCode = New System.Windows.Forms.TextBox
        Me.LabelCountry = New System.Windows.Forms.Label
        Me.CmbCountry = New System.Windows.Forms.ComboBox
        Me.LabelPhone = New System.Windows.Forms.Label
        Me.TextBoxPhone = New System.Windows.Forms.TextBox
        Me.LabelFax = New System.Windows.Forms.Label
        Me.TextBoxFax = New System.Windows.Forms.TextBox
        Me.LabelEamilId = New System.Windows.Forms.Label
        Me.TextBoxEmailid = New System.Windows.Forms.TextBox
        Me.LabelWebSit = New System.Windows.Forms.Label
        Me.TextBoxWebSit = New System.Windows.Forms.TextBox
        Me.LabelTNGST = New System.Windows.Forms.Label
        Me.txtGSTIN = New System.Windows.Forms.TextBox
        Me.LabelCST = New System.Windows.Forms.Label
        Me.txtIECode = New System.Windows.Forms.TextBox
        Me.LabelTINNo = New System.Windows.Forms.Label
        Me.txtCINNo = New System.Windows.Forms.TextBox
        Me.lblPANNo = New System.Windows.Forms.Label
        Me.txtPanNo = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtboxdrugno = New System.Windows.Forms.TextBox
        Me.LabelUdhayamRN = New System.Windows.Forms.Label
        Me.txtboxUdhayamRegNo = New System.Windows.Forms.TextBox
        Me.lblPrefix = New System.Windows.Forms.Label
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSuffix = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Textboxbanner = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.lblIFSC = New System.Windows.Forms.Label
        Me.txtIFSC = New System.Windows.Forms.TextBox
        Me.lblAccNo = New System.Windows.Forms.Label
        Me.txtAccNo = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.DTPIssueDate = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.DTPExpiryDate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtSMTPServer = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSMTPPort = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMailPassword = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCCEmailId = New System.Windows.Forms.TextBox
        Me.labelAPIuser = New System.Windows.Forms.Label
        Me.TextBoxAPIusername = New System.Windows.Forms.TextBox
        Me.LabelPasswordAPI = New System.Windows.Forms.Label
        Me.TextBoxAPIpassword = New System.Windows.Forms.TextBox
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox
        Me.chkSSLRequired = New System.Windows.Forms.CheckBox
        Me.chkCCRequired = New System.Windows.Forms.CheckBox
        Me.PanelImage = New System.Windows.Forms.Panel : Me.PictureBoxlogo = New System.Windows.Forms.PictureBox : Me.LinkLabelNotFound = New System.Windows.Forms.LinkLabel
        Me.ButtonLoadImage = New System.Windows.Forms.Button : Me.ButtonClearImage = New System.Windows.Forms.Button : Me.LabelFileName = New System.Windows.Forms.Label : Me.LabelFilePath = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel : Me.PictureBoxBannerlogo = New System.Windows.Forms.PictureBox : Me.LinkLabelBannerImg = New System.Windows.Forms.LinkLabel
        Me.BtnBannerLoadImage = New System.Windows.Forms.Button : Me.btnBannerClearImage = New System.Windows.Forms.Button : Me.LabelBannerFileName = New System.Windows.Forms.Label : Me.LabelBannerFilePath = New System.Windows.Forms.Label
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1120, 45)
        Me.PanelHeader.TabIndex = 1
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(960, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Text = "Company"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(560, 41)
        Me.tbrGeneral.TabIndex = 0
        Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record(Alt+N)"
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record(Alt+E)"
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record(Alt+D)"
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton5.ToolTipText = "Save Record(Alt+S)"
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action(Alt+C)"
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form(Alt+X)"
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton9.ToolTipText = "Search A Record(Alt+H)"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.Location = New System.Drawing.Point(0, 45)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1120, 530)
        Me.PanelBody.TabIndex = 2
        Field(Me.LabelName, "LabelName", "Company Name", Me.TextboxName, "TextboxName", 0, 0)
        Field(Me.Label13, "Label13", "Code", Me.TextBoxCode, "TextBoxCode", 0, 1)
        Field(Me.LabelContactPerson, "LabelContactPerson", "Contact Person", Me.TextBoxContactPerson, "TextBoxContactPerson", 0, 2)
        Field(Me.LabelAddress1, "LabelAddress1", "Address 1", Me.TextBoxAddress1, "TextBoxAddress1", 0, 3)
        Field(Me.LabelAddress2, "LabelAddress2", "Address 2", Me.TextBoxAddress2, "TextBoxAddress2", 0, 4)
        Field(Me.LabelAreaCode, "LabelAreaCode", "Area Code", Me.TextBoxAreaCode, "TextBoxAreaCode", 0, 5)
        Field(Me.LabelCity, "LabelCity", "City", Me.CmbCity, "CmbCity", 0, 6)
        Field(Me.LabelZipCode, "LabelZipCode", "Zip Code", Me.TextBoxZipCode, "TextBoxZipCode", 0, 7)
        Field(Me.LabelState, "LabelState", "State", Me.CmbState, "CmbState", 0, 8)
        Field(Me.Label6, "Label6", "State Code", Me.txtStateCode, "txtStateCode", 0, 9)
        Field(Me.LabelCountry, "LabelCountry", "Country", Me.CmbCountry, "CmbCountry", 0, 10)
        Field(Me.LabelPhone, "LabelPhone", "Phone", Me.TextBoxPhone, "TextBoxPhone", 0, 11)
        Field(Me.LabelFax, "LabelFax", "Fax", Me.TextBoxFax, "TextBoxFax", 0, 12)
        Field(Me.LabelEamilId, "LabelEamilId", "Email Id", Me.TextBoxEmailid, "TextBoxEmailid", 1, 0)
        Field(Me.LabelWebSit, "LabelWebSit", "Web Site", Me.TextBoxWebSit, "TextBoxWebSit", 1, 1)
        Field(Me.LabelTNGST, "LabelTNGST", "GSTIN", Me.txtGSTIN, "txtGSTIN", 1, 2)
        Field(Me.LabelCST, "LabelCST", "IE Code", Me.txtIECode, "txtIECode", 1, 3)
        Field(Me.LabelTINNo, "LabelTINNo", "CIN No", Me.txtCINNo, "txtCINNo", 1, 4)
        Field(Me.lblPANNo, "lblPANNo", "PAN No", Me.txtPanNo, "txtPanNo", 1, 5)
        Field(Me.Label12, "Label12", "Drug License No", Me.txtboxdrugno, "txtboxdrugno", 1, 6)
        Field(Me.LabelUdhayamRN, "LabelUdhayamRN", "Udyam Reg No", Me.txtboxUdhayamRegNo, "txtboxUdhayamRegNo", 1, 7)
        Field(Me.lblPrefix, "lblPrefix", "Prefix", Me.txtPrefix, "txtPrefix", 1, 8)
        Field(Me.Label14, "Label14", "Suffix", Me.txtSuffix, "txtSuffix", 1, 9)
        Field(Me.Label2, "Label2", "Banner", Me.Textboxbanner, "Textboxbanner", 1, 10)
        Field(Me.Label8, "Label8", "Remarks", Me.TextBoxRemarks, "TextBoxRemarks", 1, 11)
        Field(Me.lblBank, "lblBank", "Bank", Me.txtBank, "txtBank", 1, 12)
        Field(Me.lblIFSC, "lblIFSC", "IFSC", Me.txtIFSC, "txtIFSC", 2, 0)
        Field(Me.lblAccNo, "lblAccNo", "Account No", Me.txtAccNo, "txtAccNo", 2, 1)
        Field(Me.Label15, "Label15", "Issue Date", Me.DTPIssueDate, "DTPIssueDate", 2, 2)
        Field(Me.Label16, "Label16", "Expiry Date", Me.DTPExpiryDate, "DTPExpiryDate", 2, 3)
        Field(Me.Label4, "Label4", "SMTP Server", Me.txtSMTPServer, "txtSMTPServer", 2, 4)
        Field(Me.Label5, "Label5", "SMTP Port", Me.txtSMTPPort, "txtSMTPPort", 2, 5)
        Field(Me.Label3, "Label3", "Mail Password", Me.txtMailPassword, "txtMailPassword", 2, 6)
        Field(Me.Label7, "Label7", "CC Mail Id", Me.txtCCEmailId, "txtCCEmailId", 2, 7)
        Field(Me.labelAPIuser, "labelAPIuser", "E-Invoice User", Me.TextBoxAPIusername, "TextBoxAPIusername", 2, 8)
        Field(Me.LabelPasswordAPI, "LabelPasswordAPI", "E-Invoice Password", Me.TextBoxAPIpassword, "TextBoxAPIpassword", 2, 9)
        Field(Nothing, "", "Active", Me.CheckBoxActive, "CheckBoxActive", 2, 10)
        Field(Nothing, "", "SSL Required", Me.chkSSLRequired, "chkSSLRequired", 2, 11)
        Field(Nothing, "", "CC Required", Me.chkCCRequired, "chkCCRequired", 2, 12)
        Me.txtMailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxAPIpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.DTPIssueDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPIssueDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPExpiryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPExpiryDate.CustomFormat = "dd/MM/yyyy"
        Picture(Me.PanelImage, "PanelImage", 10, "Logo", Me.PictureBoxlogo, "PictureBoxlogo", Me.LinkLabelNotFound, "LinkLabelNotFound", Me.ButtonLoadImage, "ButtonLoadImage", Me.ButtonClearImage, "ButtonClearImage", Me.LabelFileName, "LabelFileName", Me.LabelFilePath, "LabelFilePath")
        Picture(Me.Panel1, "Panel1", 570, "Banner", Me.PictureBoxBannerlogo, "PictureBoxBannerlogo", Me.LinkLabelBannerImg, "LinkLabelBannerImg", Me.BtnBannerLoadImage, "BtnBannerLoadImage", Me.btnBannerClearImage, "btnBannerClearImage", Me.LabelBannerFileName, "LabelBannerFileName", Me.LabelBannerFilePath, "LabelBannerFilePath")
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1120, 20)
        '
        'FormCompanyMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 595)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormCompanyMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Master"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    ' One field of the body: its label (none for a check box) and its box at column Col, row Row.
    Private Sub Field(ByVal Caption As System.Windows.Forms.Label, ByVal CaptionName As String, ByVal Text As String, ByVal Box As System.Windows.Forms.Control, ByVal Name As String, ByVal Col As Integer, ByVal Row As Integer)
        Dim X As Integer = 10 + Col * 370, Y As Integer = 10 + Row * 26
        If Caption Is Nothing Then
            Box.Text = Text
        Else
            Caption.AutoSize = True
            Caption.Location = New System.Drawing.Point(X, Y + 3)
            Caption.Name = CaptionName
            Caption.Text = Text
            Me.PanelBody.Controls.Add(Caption)
            X += 120
        End If
        Box.Location = New System.Drawing.Point(X, Y)
        Box.Name = Name
        Box.Size = New System.Drawing.Size(230, 20)
        Box.TabIndex = Col * 20 + Row
        Me.PanelBody.Controls.Add(Box)
    End Sub

    ' The logo's or the banner's panel below the fields at X: its picture box (the link over it while there is none), its
    ' Load and Clear buttons, and the name and path of the file it was loaded from.
    Private Sub Picture(ByVal Panel As System.Windows.Forms.Panel, ByVal PanelName As String, ByVal X As Integer, ByVal What As String, ByVal Box As System.Windows.Forms.PictureBox, ByVal BoxName As String,
                        ByVal Link As System.Windows.Forms.LinkLabel, ByVal LinkName As String, ByVal Load As System.Windows.Forms.Button, ByVal LoadName As String, ByVal Clear As System.Windows.Forms.Button, ByVal ClearName As String,
                        ByVal FileName As System.Windows.Forms.Label, ByVal FileNameName As String, ByVal FilePath As System.Windows.Forms.Label, ByVal FilePathName As String)
        Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Panel.Location = New System.Drawing.Point(X, 350) : Panel.Name = PanelName : Panel.Size = New System.Drawing.Size(540, 172) : Panel.TabIndex = 70 + X
        Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D : Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Box.Location = New System.Drawing.Point(10, 10) : Box.Name = BoxName : Box.Size = New System.Drawing.Size(200, 150) : Box.TabStop = False
        Link.Location = New System.Drawing.Point(60, 75) : Link.Name = LinkName : Link.Size = New System.Drawing.Size(100, 18) : Link.Text = "Image not found"
        Load.Location = New System.Drawing.Point(220, 10) : Load.Name = LoadName : Load.Size = New System.Drawing.Size(100, 25) : Load.TabIndex = 0 : Load.Text = "Load " & What
        Clear.Location = New System.Drawing.Point(330, 10) : Clear.Name = ClearName : Clear.Size = New System.Drawing.Size(100, 25) : Clear.TabIndex = 1 : Clear.Text = "Clear " & What
        FileName.Location = New System.Drawing.Point(220, 45) : FileName.Name = FileNameName : FileName.Size = New System.Drawing.Size(310, 18)
        FilePath.Location = New System.Drawing.Point(220, 68) : FilePath.Name = FilePathName : FilePath.Size = New System.Drawing.Size(310, 60)
        Panel.Controls.AddRange(New System.Windows.Forms.Control() {Link, Box, Load, Clear, FileName, FilePath})
        Me.PanelBody.Controls.Add(Panel)
    End Sub
End Class
End Namespace
