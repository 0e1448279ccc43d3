Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormContractMaster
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelHeader = New System.Windows.Forms.Panel()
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
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelContractNo = New System.Windows.Forms.Label()
        Me.TextBoxContractNo = New System.Windows.Forms.TextBox()
        Me.LabelContractNoValue = New System.Windows.Forms.Label()
        Me.LabelContractDate = New System.Windows.Forms.Label()
        Me.DateTimePickerContractDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelFromDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelToDate = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelValue = New System.Windows.Forms.Label()
        Me.TextBoxValue = New System.Windows.Forms.TextBox()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(560, 45)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(300, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Contract Details"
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
        Me.tbrGeneral.Size = New System.Drawing.Size(290, 41)
        Me.tbrGeneral.TabIndex = 1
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
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelCustomer)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelContractNo)
        Me.PanelBody.Controls.Add(Me.TextBoxContractNo)
        Me.PanelBody.Controls.Add(Me.LabelContractNoValue)
        Me.PanelBody.Controls.Add(Me.LabelContractDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerContractDate)
        Me.PanelBody.Controls.Add(Me.LabelFromDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFromDate)
        Me.PanelBody.Controls.Add(Me.LabelToDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerToDate)
        Me.PanelBody.Controls.Add(Me.LabelValue)
        Me.PanelBody.Controls.Add(Me.TextBoxValue)
        Me.PanelBody.Controls.Add(Me.CheckBoxActive)
        Me.PanelBody.Location = New System.Drawing.Point(0, 46)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(560, 214)
        Me.PanelBody.TabIndex = 1
        '
        'LabelCustomer
        '
        Me.LabelCustomer.Location = New System.Drawing.Point(20, 20)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(110, 18)
        Me.LabelCustomer.TabIndex = 0
        Me.LabelCustomer.Text = "Customer"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Location = New System.Drawing.Point(140, 18)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(300, 20)
        Me.TextBoxCustomer.TabIndex = 1
        '
        'LabelContractNo
        '
        Me.LabelContractNo.Location = New System.Drawing.Point(20, 50)
        Me.LabelContractNo.Name = "LabelContractNo"
        Me.LabelContractNo.Size = New System.Drawing.Size(110, 18)
        Me.LabelContractNo.TabIndex = 2
        Me.LabelContractNo.Text = "Contract No"
        '
        'TextBoxContractNo
        '
        Me.TextBoxContractNo.Location = New System.Drawing.Point(140, 48)
        Me.TextBoxContractNo.Name = "TextBoxContractNo"
        Me.TextBoxContractNo.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxContractNo.TabIndex = 3
        '
        'LabelContractNoValue
        '
        Me.LabelContractNoValue.Location = New System.Drawing.Point(320, 50)
        Me.LabelContractNoValue.Name = "LabelContractNoValue"
        Me.LabelContractNoValue.Size = New System.Drawing.Size(80, 18)
        Me.LabelContractNoValue.TabIndex = 4
        Me.LabelContractNoValue.Text = ""
        '
        'LabelContractDate
        '
        Me.LabelContractDate.Location = New System.Drawing.Point(20, 80)
        Me.LabelContractDate.Name = "LabelContractDate"
        Me.LabelContractDate.Size = New System.Drawing.Size(110, 18)
        Me.LabelContractDate.TabIndex = 5
        Me.LabelContractDate.Text = "Contract Date"
        '
        'DateTimePickerContractDate
        '
        Me.DateTimePickerContractDate.Location = New System.Drawing.Point(140, 78)
        Me.DateTimePickerContractDate.Name = "DateTimePickerContractDate"
        Me.DateTimePickerContractDate.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerContractDate.TabIndex = 6
        Me.DateTimePickerContractDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerContractDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelFromDate
        '
        Me.LabelFromDate.Location = New System.Drawing.Point(20, 110)
        Me.LabelFromDate.Name = "LabelFromDate"
        Me.LabelFromDate.Size = New System.Drawing.Size(110, 18)
        Me.LabelFromDate.TabIndex = 7
        Me.LabelFromDate.Text = "From Date"
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(140, 108)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerFromDate.TabIndex = 8
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelToDate
        '
        Me.LabelToDate.Location = New System.Drawing.Point(270, 110)
        Me.LabelToDate.Name = "LabelToDate"
        Me.LabelToDate.Size = New System.Drawing.Size(60, 18)
        Me.LabelToDate.TabIndex = 9
        Me.LabelToDate.Text = "To Date"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(330, 108)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(110, 20)
        Me.DateTimePickerToDate.TabIndex = 10
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelValue
        '
        Me.LabelValue.Location = New System.Drawing.Point(20, 140)
        Me.LabelValue.Name = "LabelValue"
        Me.LabelValue.Size = New System.Drawing.Size(110, 18)
        Me.LabelValue.TabIndex = 11
        Me.LabelValue.Text = "Contract Value"
        '
        'TextBoxValue
        '
        Me.TextBoxValue.Location = New System.Drawing.Point(140, 138)
        Me.TextBoxValue.Name = "TextBoxValue"
        Me.TextBoxValue.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxValue.TabIndex = 12
        Me.TextBoxValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxActive
        '
        Me.CheckBoxActive.Location = New System.Drawing.Point(140, 168)
        Me.CheckBoxActive.Name = "CheckBoxActive"
        Me.CheckBoxActive.Size = New System.Drawing.Size(80, 20)
        Me.CheckBoxActive.TabIndex = 13
        Me.CheckBoxActive.Text = "Active"
        Me.CheckBoxActive.Checked = True
        '
        'FormContractMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(560, 260)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FormContractMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contract Details"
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
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelContractNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxContractNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelContractNoValue As System.Windows.Forms.Label
    Friend WithEvents LabelContractDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerContractDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFromDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelToDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelValue As System.Windows.Forms.Label
    Friend WithEvents TextBoxValue As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxActive As System.Windows.Forms.CheckBox
End Class
End Namespace
