Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCompanyBranchMaster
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

    ' Plain layout: the header with the toolbar, then the fields in two columns of label and box.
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
        Me.LabelCompany = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.LabelBranchName = New System.Windows.Forms.Label
        Me.TextBoxBranchName = New System.Windows.Forms.TextBox
        Me.LabelContactPerson = New System.Windows.Forms.Label
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox
        Me.LabelAddress1 = New System.Windows.Forms.Label
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox
        Me.LabelAddress2 = New System.Windows.Forms.Label
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox
        Me.LabelCity = New System.Windows.Forms.Label
        Me.TextBoxCity = New System.Windows.Forms.TextBox
        Me.LabelZipCode = New System.Windows.Forms.Label
        Me.TextBoxZipCode = New System.Windows.Forms.TextBox
        Me.LabelState = New System.Windows.Forms.Label
        Me.TextBoxState = New System.Windows.Forms.TextBox
        Me.LabelStateCode = New System.Windows.Forms.Label
        Me.TextBoxStateCode = New System.Windows.Forms.TextBox
        Me.LabelCountry = New System.Windows.Forms.Label
        Me.TextBoxCountry = New System.Windows.Forms.TextBox
        Me.LabelPhone = New System.Windows.Forms.Label
        Me.TextBoxPhone = New System.Windows.Forms.TextBox
        Me.LabelMobileNo = New System.Windows.Forms.Label
        Me.TextBoxMobileNo = New System.Windows.Forms.TextBox
        Me.LabelEmailId = New System.Windows.Forms.Label
        Me.TextBoxEmailId = New System.Windows.Forms.TextBox
        Me.LabelVATNo = New System.Windows.Forms.Label
        Me.TextBoxVATNo = New System.Windows.Forms.TextBox
        Me.LabelPrefix = New System.Windows.Forms.Label
        Me.TextBoxPrefix = New System.Windows.Forms.TextBox
        Me.CheckBoxHeadOffice = New System.Windows.Forms.CheckBox
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox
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
        Me.PanelHeader.Size = New System.Drawing.Size(750, 45)
        Me.PanelHeader.TabIndex = 1
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(580, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Text = "Company Branch"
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
        Me.PanelBody.Size = New System.Drawing.Size(750, 230)
        Me.PanelBody.TabIndex = 2
        Field(Me.LabelCompany, "LabelCompany", "Company", Me.TextBoxCompany, "TextBoxCompany", 0, 0)
        Field(Me.LabelBranchName, "LabelBranchName", "Branch Name", Me.TextBoxBranchName, "TextBoxBranchName", 0, 1)
        Field(Me.LabelContactPerson, "LabelContactPerson", "Contact Person", Me.TextBoxContactPerson, "TextBoxContactPerson", 0, 2)
        Field(Me.LabelAddress1, "LabelAddress1", "Address 1", Me.TextBoxAddress1, "TextBoxAddress1", 0, 3)
        Field(Me.LabelAddress2, "LabelAddress2", "Address 2", Me.TextBoxAddress2, "TextBoxAddress2", 0, 4)
        Field(Me.LabelCity, "LabelCity", "City", Me.TextBoxCity, "TextBoxCity", 0, 5)
        Field(Me.LabelZipCode, "LabelZipCode", "Zip Code", Me.TextBoxZipCode, "TextBoxZipCode", 0, 6)
        Field(Me.LabelState, "LabelState", "State", Me.TextBoxState, "TextBoxState", 0, 7)
        Field(Me.LabelStateCode, "LabelStateCode", "State Code", Me.TextBoxStateCode, "TextBoxStateCode", 1, 0)
        Field(Me.LabelCountry, "LabelCountry", "Country", Me.TextBoxCountry, "TextBoxCountry", 1, 1)
        Field(Me.LabelPhone, "LabelPhone", "Phone", Me.TextBoxPhone, "TextBoxPhone", 1, 2)
        Field(Me.LabelMobileNo, "LabelMobileNo", "Mobile No", Me.TextBoxMobileNo, "TextBoxMobileNo", 1, 3)
        Field(Me.LabelEmailId, "LabelEmailId", "Email Id", Me.TextBoxEmailId, "TextBoxEmailId", 1, 4)
        Field(Me.LabelVATNo, "LabelVATNo", "GSTIN", Me.TextBoxVATNo, "TextBoxVATNo", 1, 5)
        Field(Me.LabelPrefix, "LabelPrefix", "Prefix", Me.TextBoxPrefix, "TextBoxPrefix", 1, 6)
        Field(Nothing, "", "Head Office", Me.CheckBoxHeadOffice, "CheckBoxHeadOffice", 1, 7)
        Field(Nothing, "", "Active", Me.CheckBoxActive, "CheckBoxActive", 1, 8)
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(750, 20)
        '
        'FormCompanyBranchMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 295)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormCompanyBranchMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Branch Master"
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

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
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
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelCompany As System.Windows.Forms.Label
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranchName As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranchName As System.Windows.Forms.TextBox
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelAddress2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents TextBoxCity As System.Windows.Forms.TextBox
    Friend WithEvents LabelZipCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxZipCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelState As System.Windows.Forms.Label
    Friend WithEvents TextBoxState As System.Windows.Forms.TextBox
    Friend WithEvents LabelStateCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxStateCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Friend WithEvents TextBoxCountry As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelMobileNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxMobileNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmailId As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmailId As System.Windows.Forms.TextBox
    Friend WithEvents LabelVATNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxVATNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelPrefix As System.Windows.Forms.Label
    Friend WithEvents TextBoxPrefix As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxHeadOffice As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
End Class
End Namespace
