Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPaymentCollection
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
        Me.LabelSlipNo = New System.Windows.Forms.Label()
        Me.TextBoxSlipNo = New System.Windows.Forms.TextBox()
        Me.LabelSlipDate = New System.Windows.Forms.Label()
        Me.DateTimePickerSlipDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelBranch = New System.Windows.Forms.Label()
        Me.TextBoxBranch = New System.Windows.Forms.TextBox()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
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
        Me.PanelHeader.Size = New System.Drawing.Size(700, 45)
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(520, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Text = "Collection Slip"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(508, 41)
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
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form(Alt+X)"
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
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        Me.ToolBarButton10.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.Controls.Add(Me.LabelSlipNo)
        Me.PanelBody.Controls.Add(Me.TextBoxSlipNo)
        Me.PanelBody.Controls.Add(Me.LabelSlipDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerSlipDate)
        Me.PanelBody.Controls.Add(Me.LabelCustomer)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelBranch)
        Me.PanelBody.Controls.Add(Me.TextBoxBranch)
        Me.PanelBody.Controls.Add(Me.LabelRemarks)
        Me.PanelBody.Controls.Add(Me.TextBoxRemarks)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Name = "PanelBody"
        '
        'LabelSlipNo
        '
        Me.LabelSlipNo.AutoSize = True
        Me.LabelSlipNo.Location = New System.Drawing.Point(8, 12)
        Me.LabelSlipNo.Name = "LabelSlipNo"
        Me.LabelSlipNo.Text = "Slip No"
        '
        'TextBoxSlipNo
        '
        Me.TextBoxSlipNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSlipNo.Location = New System.Drawing.Point(90, 8)
        Me.TextBoxSlipNo.Name = "TextBoxSlipNo"
        Me.TextBoxSlipNo.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxSlipNo.TabIndex = 0
        '
        'LabelSlipDate
        '
        Me.LabelSlipDate.AutoSize = True
        Me.LabelSlipDate.Location = New System.Drawing.Point(420, 12)
        Me.LabelSlipDate.Name = "LabelSlipDate"
        Me.LabelSlipDate.Text = "Date"
        '
        'DateTimePickerSlipDate
        '
        Me.DateTimePickerSlipDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerSlipDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerSlipDate.Location = New System.Drawing.Point(470, 8)
        Me.DateTimePickerSlipDate.Name = "DateTimePickerSlipDate"
        Me.DateTimePickerSlipDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerSlipDate.TabIndex = 1
        '
        'LabelCustomer
        '
        Me.LabelCustomer.AutoSize = True
        Me.LabelCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelCustomer.Location = New System.Drawing.Point(8, 40)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Text = "Customer"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomer.Location = New System.Drawing.Point(90, 36)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(320, 21)
        Me.TextBoxCustomer.TabIndex = 2
        '
        'LabelBranch
        '
        Me.LabelBranch.AutoSize = True
        Me.LabelBranch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelBranch.Location = New System.Drawing.Point(8, 68)
        Me.LabelBranch.Name = "LabelBranch"
        Me.LabelBranch.Text = "Branch"
        '
        'TextBoxBranch
        '
        Me.TextBoxBranch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBranch.Location = New System.Drawing.Point(90, 64)
        Me.TextBoxBranch.Name = "TextBoxBranch"
        Me.TextBoxBranch.Size = New System.Drawing.Size(320, 21)
        Me.TextBoxBranch.TabIndex = 3
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Location = New System.Drawing.Point(8, 96)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Location = New System.Drawing.Point(90, 92)
        Me.TextBoxRemarks.MaxLength = 200
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(490, 21)
        Me.TextBoxRemarks.TabIndex = 4
        '
        'FormPaymentCollection
        '
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(700, 180)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormPaymentCollection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Collection Slip"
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
    Friend WithEvents LabelSlipNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxSlipNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSlipDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerSlipDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBranch As System.Windows.Forms.Label
    Friend WithEvents TextBoxBranch As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
End Class
End Namespace
