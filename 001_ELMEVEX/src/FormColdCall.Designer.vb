Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormColdCall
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
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.LabelDateTimePickerCallDate = New System.Windows.Forms.Label
        Me.DateTimePickerCallDate = New System.Windows.Forms.DateTimePicker
        Me.LabelTextBoxCustomerName = New System.Windows.Forms.Label
        Me.TextBoxCustomerName = New System.Windows.Forms.TextBox
        Me.LabelTextBoxContactPerson = New System.Windows.Forms.Label
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox
        Me.LabelTextBoxAddress1 = New System.Windows.Forms.Label
        Me.TextBoxAddress1 = New System.Windows.Forms.TextBox
        Me.LabelTextBoxAddress2 = New System.Windows.Forms.Label
        Me.TextBoxAddress2 = New System.Windows.Forms.TextBox
        Me.LabelTextBoxCity = New System.Windows.Forms.Label
        Me.TextBoxCity = New System.Windows.Forms.TextBox
        Me.LabelTextBoxPinCode = New System.Windows.Forms.Label
        Me.TextBoxPinCode = New System.Windows.Forms.TextBox
        Me.LabelCmbState = New System.Windows.Forms.Label
        Me.CmbState = New System.Windows.Forms.ComboBox
        Me.LabeltxtStateCode = New System.Windows.Forms.Label
        Me.txtStateCode = New System.Windows.Forms.TextBox
        Me.LabelTextBoxCountry = New System.Windows.Forms.Label
        Me.TextBoxCountry = New System.Windows.Forms.TextBox
        Me.LabelTextBoxPhone = New System.Windows.Forms.Label
        Me.TextBoxPhone = New System.Windows.Forms.TextBox
        Me.LabelTextBoxMobile = New System.Windows.Forms.Label
        Me.TextBoxMobile = New System.Windows.Forms.TextBox
        Me.LabelTextBoxFax = New System.Windows.Forms.Label
        Me.TextBoxFax = New System.Windows.Forms.TextBox
        Me.LabelTextBoxEmailId = New System.Windows.Forms.Label
        Me.TextBoxEmailId = New System.Windows.Forms.TextBox
        Me.LabelCmbRegType = New System.Windows.Forms.Label
        Me.CmbRegType = New System.Windows.Forms.ComboBox
        Me.LabelTextBoxGSTIN = New System.Windows.Forms.Label
        Me.TextBoxGSTIN = New System.Windows.Forms.TextBox
        Me.LabelCmbStatus = New System.Windows.Forms.Label
        Me.CmbStatus = New System.Windows.Forms.ComboBox
        Me.LabelTextBoxCallDesc = New System.Windows.Forms.Label
        Me.TextBoxCallDesc = New System.Windows.Forms.TextBox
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
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(720, 45)
        Me.PanelHeader.TabIndex = 1
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(520, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Cold Call"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.None
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(510, 41)
        Me.tbrGeneral.TabIndex = 0
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelDateTimePickerCallDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerCallDate)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxCustomerName)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomerName)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxContactPerson)
        Me.PanelBody.Controls.Add(Me.TextBoxContactPerson)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxAddress1)
        Me.PanelBody.Controls.Add(Me.TextBoxAddress1)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxAddress2)
        Me.PanelBody.Controls.Add(Me.TextBoxAddress2)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxCity)
        Me.PanelBody.Controls.Add(Me.TextBoxCity)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxPinCode)
        Me.PanelBody.Controls.Add(Me.TextBoxPinCode)
        Me.PanelBody.Controls.Add(Me.LabelCmbState)
        Me.PanelBody.Controls.Add(Me.CmbState)
        Me.PanelBody.Controls.Add(Me.LabeltxtStateCode)
        Me.PanelBody.Controls.Add(Me.txtStateCode)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxCountry)
        Me.PanelBody.Controls.Add(Me.TextBoxCountry)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxPhone)
        Me.PanelBody.Controls.Add(Me.TextBoxPhone)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxMobile)
        Me.PanelBody.Controls.Add(Me.TextBoxMobile)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxFax)
        Me.PanelBody.Controls.Add(Me.TextBoxFax)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxEmailId)
        Me.PanelBody.Controls.Add(Me.TextBoxEmailId)
        Me.PanelBody.Controls.Add(Me.LabelCmbRegType)
        Me.PanelBody.Controls.Add(Me.CmbRegType)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxGSTIN)
        Me.PanelBody.Controls.Add(Me.TextBoxGSTIN)
        Me.PanelBody.Controls.Add(Me.LabelCmbStatus)
        Me.PanelBody.Controls.Add(Me.CmbStatus)
        Me.PanelBody.Controls.Add(Me.LabelTextBoxCallDesc)
        Me.PanelBody.Controls.Add(Me.TextBoxCallDesc)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(720, 339)
        Me.PanelBody.TabIndex = 0
        '
        'LabelDateTimePickerCallDate
        '
        Me.LabelDateTimePickerCallDate.Location = New System.Drawing.Point(10, 15)
        Me.LabelDateTimePickerCallDate.Name = "LabelDateTimePickerCallDate"
        Me.LabelDateTimePickerCallDate.Size = New System.Drawing.Size(110, 15)
        Me.LabelDateTimePickerCallDate.TabIndex = 1
        Me.LabelDateTimePickerCallDate.Text = "Call Date"
        '
        'DateTimePickerCallDate
        '
        Me.DateTimePickerCallDate.Location = New System.Drawing.Point(120, 12)
        Me.DateTimePickerCallDate.Name = "DateTimePickerCallDate"
        Me.DateTimePickerCallDate.Size = New System.Drawing.Size(220, 21)
        Me.DateTimePickerCallDate.TabIndex = 2
        Me.DateTimePickerCallDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerCallDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelTextBoxCustomerName
        '
        Me.LabelTextBoxCustomerName.Location = New System.Drawing.Point(370, 15)
        Me.LabelTextBoxCustomerName.Name = "LabelTextBoxCustomerName"
        Me.LabelTextBoxCustomerName.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxCustomerName.TabIndex = 3
        Me.LabelTextBoxCustomerName.Text = "Customer Name *"
        '
        'TextBoxCustomerName
        '
        Me.TextBoxCustomerName.Location = New System.Drawing.Point(480, 12)
        Me.TextBoxCustomerName.Name = "TextBoxCustomerName"
        Me.TextBoxCustomerName.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxCustomerName.TabIndex = 4
        '
        'LabelTextBoxContactPerson
        '
        Me.LabelTextBoxContactPerson.Location = New System.Drawing.Point(10, 43)
        Me.LabelTextBoxContactPerson.Name = "LabelTextBoxContactPerson"
        Me.LabelTextBoxContactPerson.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxContactPerson.TabIndex = 5
        Me.LabelTextBoxContactPerson.Text = "Contact Person"
        '
        'TextBoxContactPerson
        '
        Me.TextBoxContactPerson.Location = New System.Drawing.Point(120, 40)
        Me.TextBoxContactPerson.Name = "TextBoxContactPerson"
        Me.TextBoxContactPerson.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxContactPerson.TabIndex = 6
        '
        'LabelTextBoxAddress1
        '
        Me.LabelTextBoxAddress1.Location = New System.Drawing.Point(370, 43)
        Me.LabelTextBoxAddress1.Name = "LabelTextBoxAddress1"
        Me.LabelTextBoxAddress1.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxAddress1.TabIndex = 7
        Me.LabelTextBoxAddress1.Text = "Address 1"
        '
        'TextBoxAddress1
        '
        Me.TextBoxAddress1.Location = New System.Drawing.Point(480, 40)
        Me.TextBoxAddress1.Name = "TextBoxAddress1"
        Me.TextBoxAddress1.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxAddress1.TabIndex = 8
        '
        'LabelTextBoxAddress2
        '
        Me.LabelTextBoxAddress2.Location = New System.Drawing.Point(10, 71)
        Me.LabelTextBoxAddress2.Name = "LabelTextBoxAddress2"
        Me.LabelTextBoxAddress2.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxAddress2.TabIndex = 9
        Me.LabelTextBoxAddress2.Text = "Address 2"
        '
        'TextBoxAddress2
        '
        Me.TextBoxAddress2.Location = New System.Drawing.Point(120, 68)
        Me.TextBoxAddress2.Name = "TextBoxAddress2"
        Me.TextBoxAddress2.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxAddress2.TabIndex = 10
        '
        'LabelTextBoxCity
        '
        Me.LabelTextBoxCity.Location = New System.Drawing.Point(370, 71)
        Me.LabelTextBoxCity.Name = "LabelTextBoxCity"
        Me.LabelTextBoxCity.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxCity.TabIndex = 11
        Me.LabelTextBoxCity.Text = "City"
        '
        'TextBoxCity
        '
        Me.TextBoxCity.Location = New System.Drawing.Point(480, 68)
        Me.TextBoxCity.Name = "TextBoxCity"
        Me.TextBoxCity.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxCity.TabIndex = 12
        '
        'LabelTextBoxPinCode
        '
        Me.LabelTextBoxPinCode.Location = New System.Drawing.Point(10, 99)
        Me.LabelTextBoxPinCode.Name = "LabelTextBoxPinCode"
        Me.LabelTextBoxPinCode.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxPinCode.TabIndex = 13
        Me.LabelTextBoxPinCode.Text = "Pin Code"
        '
        'TextBoxPinCode
        '
        Me.TextBoxPinCode.Location = New System.Drawing.Point(120, 96)
        Me.TextBoxPinCode.Name = "TextBoxPinCode"
        Me.TextBoxPinCode.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxPinCode.TabIndex = 14
        '
        'LabelCmbState
        '
        Me.LabelCmbState.Location = New System.Drawing.Point(370, 99)
        Me.LabelCmbState.Name = "LabelCmbState"
        Me.LabelCmbState.Size = New System.Drawing.Size(110, 15)
        Me.LabelCmbState.TabIndex = 15
        Me.LabelCmbState.Text = "State"
        '
        'CmbState
        '
        Me.CmbState.Location = New System.Drawing.Point(480, 96)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(220, 21)
        Me.CmbState.TabIndex = 16
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabeltxtStateCode
        '
        Me.LabeltxtStateCode.Location = New System.Drawing.Point(10, 127)
        Me.LabeltxtStateCode.Name = "LabeltxtStateCode"
        Me.LabeltxtStateCode.Size = New System.Drawing.Size(110, 15)
        Me.LabeltxtStateCode.TabIndex = 17
        Me.LabeltxtStateCode.Text = "State Code"
        '
        'txtStateCode
        '
        Me.txtStateCode.Location = New System.Drawing.Point(120, 124)
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(220, 21)
        Me.txtStateCode.TabIndex = 18
        '
        'LabelTextBoxCountry
        '
        Me.LabelTextBoxCountry.Location = New System.Drawing.Point(370, 127)
        Me.LabelTextBoxCountry.Name = "LabelTextBoxCountry"
        Me.LabelTextBoxCountry.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxCountry.TabIndex = 19
        Me.LabelTextBoxCountry.Text = "Country"
        '
        'TextBoxCountry
        '
        Me.TextBoxCountry.Location = New System.Drawing.Point(480, 124)
        Me.TextBoxCountry.Name = "TextBoxCountry"
        Me.TextBoxCountry.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxCountry.TabIndex = 20
        '
        'LabelTextBoxPhone
        '
        Me.LabelTextBoxPhone.Location = New System.Drawing.Point(10, 155)
        Me.LabelTextBoxPhone.Name = "LabelTextBoxPhone"
        Me.LabelTextBoxPhone.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxPhone.TabIndex = 21
        Me.LabelTextBoxPhone.Text = "Phone"
        '
        'TextBoxPhone
        '
        Me.TextBoxPhone.Location = New System.Drawing.Point(120, 152)
        Me.TextBoxPhone.Name = "TextBoxPhone"
        Me.TextBoxPhone.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxPhone.TabIndex = 22
        '
        'LabelTextBoxMobile
        '
        Me.LabelTextBoxMobile.Location = New System.Drawing.Point(370, 155)
        Me.LabelTextBoxMobile.Name = "LabelTextBoxMobile"
        Me.LabelTextBoxMobile.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxMobile.TabIndex = 23
        Me.LabelTextBoxMobile.Text = "Mobile"
        '
        'TextBoxMobile
        '
        Me.TextBoxMobile.Location = New System.Drawing.Point(480, 152)
        Me.TextBoxMobile.Name = "TextBoxMobile"
        Me.TextBoxMobile.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxMobile.TabIndex = 24
        '
        'LabelTextBoxFax
        '
        Me.LabelTextBoxFax.Location = New System.Drawing.Point(10, 183)
        Me.LabelTextBoxFax.Name = "LabelTextBoxFax"
        Me.LabelTextBoxFax.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxFax.TabIndex = 25
        Me.LabelTextBoxFax.Text = "Fax"
        '
        'TextBoxFax
        '
        Me.TextBoxFax.Location = New System.Drawing.Point(120, 180)
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxFax.TabIndex = 26
        '
        'LabelTextBoxEmailId
        '
        Me.LabelTextBoxEmailId.Location = New System.Drawing.Point(370, 183)
        Me.LabelTextBoxEmailId.Name = "LabelTextBoxEmailId"
        Me.LabelTextBoxEmailId.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxEmailId.TabIndex = 27
        Me.LabelTextBoxEmailId.Text = "Email Id"
        '
        'TextBoxEmailId
        '
        Me.TextBoxEmailId.Location = New System.Drawing.Point(480, 180)
        Me.TextBoxEmailId.Name = "TextBoxEmailId"
        Me.TextBoxEmailId.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxEmailId.TabIndex = 28
        '
        'LabelCmbRegType
        '
        Me.LabelCmbRegType.Location = New System.Drawing.Point(10, 211)
        Me.LabelCmbRegType.Name = "LabelCmbRegType"
        Me.LabelCmbRegType.Size = New System.Drawing.Size(110, 15)
        Me.LabelCmbRegType.TabIndex = 29
        Me.LabelCmbRegType.Text = "Register Type"
        '
        'CmbRegType
        '
        Me.CmbRegType.Location = New System.Drawing.Point(120, 208)
        Me.CmbRegType.Name = "CmbRegType"
        Me.CmbRegType.Size = New System.Drawing.Size(220, 21)
        Me.CmbRegType.TabIndex = 30
        Me.CmbRegType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelTextBoxGSTIN
        '
        Me.LabelTextBoxGSTIN.Location = New System.Drawing.Point(370, 211)
        Me.LabelTextBoxGSTIN.Name = "LabelTextBoxGSTIN"
        Me.LabelTextBoxGSTIN.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxGSTIN.TabIndex = 31
        Me.LabelTextBoxGSTIN.Text = "GSTIN"
        '
        'TextBoxGSTIN
        '
        Me.TextBoxGSTIN.Location = New System.Drawing.Point(480, 208)
        Me.TextBoxGSTIN.Name = "TextBoxGSTIN"
        Me.TextBoxGSTIN.Size = New System.Drawing.Size(220, 21)
        Me.TextBoxGSTIN.TabIndex = 32
        '
        'LabelCmbStatus
        '
        Me.LabelCmbStatus.Location = New System.Drawing.Point(10, 239)
        Me.LabelCmbStatus.Name = "LabelCmbStatus"
        Me.LabelCmbStatus.Size = New System.Drawing.Size(110, 15)
        Me.LabelCmbStatus.TabIndex = 33
        Me.LabelCmbStatus.Text = "Status"
        '
        'CmbStatus
        '
        Me.CmbStatus.Location = New System.Drawing.Point(120, 236)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(220, 21)
        Me.CmbStatus.TabIndex = 34
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelTextBoxCallDesc
        '
        Me.LabelTextBoxCallDesc.Location = New System.Drawing.Point(10, 267)
        Me.LabelTextBoxCallDesc.Name = "LabelTextBoxCallDesc"
        Me.LabelTextBoxCallDesc.Size = New System.Drawing.Size(110, 15)
        Me.LabelTextBoxCallDesc.TabIndex = 35
        Me.LabelTextBoxCallDesc.Text = "Call Details"
        '
        'TextBoxCallDesc
        '
        Me.TextBoxCallDesc.Location = New System.Drawing.Point(120, 264)
        Me.TextBoxCallDesc.Name = "TextBoxCallDesc"
        Me.TextBoxCallDesc.Size = New System.Drawing.Size(570, 60)
        Me.TextBoxCallDesc.TabIndex = 36
        Me.TextBoxCallDesc.Multiline = True
        '
        'FormColdCall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(721, 384)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormColdCall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cold Call"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)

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
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelDateTimePickerCallDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerCallDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTextBoxCustomerName As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxContactPerson As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxAddress1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxAddress2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxCity As System.Windows.Forms.Label
    Friend WithEvents TextBoxCity As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxPinCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxPinCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelCmbState As System.Windows.Forms.Label
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Friend WithEvents LabeltxtStateCode As System.Windows.Forms.Label
    Friend WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxCountry As System.Windows.Forms.Label
    Friend WithEvents TextBoxCountry As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxPhone As System.Windows.Forms.Label
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxMobile As System.Windows.Forms.Label
    Friend WithEvents TextBoxMobile As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxFax As System.Windows.Forms.Label
    Friend WithEvents TextBoxFax As System.Windows.Forms.TextBox
    Friend WithEvents LabelTextBoxEmailId As System.Windows.Forms.Label
    Friend WithEvents TextBoxEmailId As System.Windows.Forms.TextBox
    Friend WithEvents LabelCmbRegType As System.Windows.Forms.Label
    Friend WithEvents CmbRegType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTextBoxGSTIN As System.Windows.Forms.Label
    Friend WithEvents TextBoxGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents LabelCmbStatus As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTextBoxCallDesc As System.Windows.Forms.Label
    Friend WithEvents TextBoxCallDesc As System.Windows.Forms.TextBox
End Class
End Namespace

