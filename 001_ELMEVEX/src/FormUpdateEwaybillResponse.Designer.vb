Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdateEwaybillResponse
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
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.GroupBoxDetails = New System.Windows.Forms.GroupBox()
        Me.LabelBillNo = New System.Windows.Forms.Label()
        Me.TextBoxBillNo = New System.Windows.Forms.TextBox()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelEwbNo = New System.Windows.Forms.Label()
        Me.TextBoxEwbNo = New System.Windows.Forms.TextBox()
        Me.LabelEwbDt = New System.Windows.Forms.Label()
        Me.DateTimePickerEwbDt = New System.Windows.Forms.DateTimePicker()
        Me.LabelEwbValidTill = New System.Windows.Forms.Label()
        Me.DateTimePickerEwbValidTill = New System.Windows.Forms.DateTimePicker()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDetails.SuspendLayout()
        Me.panelFooter.SuspendLayout()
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
        Me.PanelHeader.Size = New System.Drawing.Size(640, 45)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(380, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(250, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Update E Way Bill Response"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(370, 41)
        Me.tbrGeneral.TabIndex = 1
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 6
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Help"
        Me.ToolBarButton1.Text = "Searc&h"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 3
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Save"
        Me.ToolBarButton2.Text = "&Save"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 4
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Mode"
        Me.ToolBarButton3.Text = "&Cancel"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 5
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Tag = "Exit"
        Me.ToolBarButton4.Text = "E&xit"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxDetails)
        Me.PanelBody.Location = New System.Drawing.Point(0, 45)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(640, 132)
        Me.PanelBody.TabIndex = 1
        '
        'GroupBoxDetails
        '
        Me.GroupBoxDetails.Controls.Add(Me.LabelBillNo)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxBillNo)
        Me.GroupBoxDetails.Controls.Add(Me.LabelCustomer)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxCustomer)
        Me.GroupBoxDetails.Controls.Add(Me.LabelEwbNo)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxEwbNo)
        Me.GroupBoxDetails.Controls.Add(Me.LabelEwbDt)
        Me.GroupBoxDetails.Controls.Add(Me.DateTimePickerEwbDt)
        Me.GroupBoxDetails.Controls.Add(Me.LabelEwbValidTill)
        Me.GroupBoxDetails.Controls.Add(Me.DateTimePickerEwbValidTill)
        Me.GroupBoxDetails.Location = New System.Drawing.Point(6, 2)
        Me.GroupBoxDetails.Name = "GroupBoxDetails"
        Me.GroupBoxDetails.Size = New System.Drawing.Size(626, 120)
        Me.GroupBoxDetails.TabIndex = 0
        Me.GroupBoxDetails.TabStop = False
        '
        'LabelBillNo
        '
        Me.LabelBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelBillNo.Location = New System.Drawing.Point(8, 21)
        Me.LabelBillNo.Name = "LabelBillNo"
        Me.LabelBillNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelBillNo.TabIndex = 0
        Me.LabelBillNo.Text = "Bill No"
        '
        'TextBoxBillNo
        '
        Me.TextBoxBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxBillNo.Location = New System.Drawing.Point(113, 18)
        Me.TextBoxBillNo.Name = "TextBoxBillNo"
        Me.TextBoxBillNo.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxBillNo.TabIndex = 1
        Me.TextBoxBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBillNo.MaxLength = 20
        '
        'LabelCustomer
        '
        Me.LabelCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelCustomer.Location = New System.Drawing.Point(321, 21)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(100, 16)
        Me.LabelCustomer.TabIndex = 2
        Me.LabelCustomer.Text = "Customer"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxCustomer.Location = New System.Drawing.Point(426, 18)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxCustomer.TabIndex = 3
        Me.TextBoxCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomer.ReadOnly = True
        '
        'LabelEwbNo
        '
        Me.LabelEwbNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelEwbNo.Location = New System.Drawing.Point(8, 51)
        Me.LabelEwbNo.Name = "LabelEwbNo"
        Me.LabelEwbNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelEwbNo.TabIndex = 4
        Me.LabelEwbNo.Text = "Eway Bill No"
        '
        'TextBoxEwbNo
        '
        Me.TextBoxEwbNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxEwbNo.Location = New System.Drawing.Point(113, 48)
        Me.TextBoxEwbNo.Name = "TextBoxEwbNo"
        Me.TextBoxEwbNo.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxEwbNo.TabIndex = 5
        Me.TextBoxEwbNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEwbNo.MaxLength = 12
        '
        'LabelEwbDt
        '
        Me.LabelEwbDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelEwbDt.Location = New System.Drawing.Point(321, 51)
        Me.LabelEwbDt.Name = "LabelEwbDt"
        Me.LabelEwbDt.Size = New System.Drawing.Size(100, 16)
        Me.LabelEwbDt.TabIndex = 6
        Me.LabelEwbDt.Text = "Eway Bill Date"
        '
        'DateTimePickerEwbDt
        '
        Me.DateTimePickerEwbDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DateTimePickerEwbDt.Location = New System.Drawing.Point(426, 48)
        Me.DateTimePickerEwbDt.Name = "DateTimePickerEwbDt"
        Me.DateTimePickerEwbDt.Size = New System.Drawing.Size(193, 21)
        Me.DateTimePickerEwbDt.TabIndex = 7
        Me.DateTimePickerEwbDt.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerEwbDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelEwbValidTill
        '
        Me.LabelEwbValidTill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelEwbValidTill.Location = New System.Drawing.Point(8, 81)
        Me.LabelEwbValidTill.Name = "LabelEwbValidTill"
        Me.LabelEwbValidTill.Size = New System.Drawing.Size(100, 16)
        Me.LabelEwbValidTill.TabIndex = 8
        Me.LabelEwbValidTill.Text = "Valid Till"
        '
        'DateTimePickerEwbValidTill
        '
        Me.DateTimePickerEwbValidTill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DateTimePickerEwbValidTill.Location = New System.Drawing.Point(113, 78)
        Me.DateTimePickerEwbValidTill.Name = "DateTimePickerEwbValidTill"
        Me.DateTimePickerEwbValidTill.Size = New System.Drawing.Size(193, 21)
        Me.DateTimePickerEwbValidTill.TabIndex = 9
        Me.DateTimePickerEwbValidTill.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerEwbValidTill.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 177)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(640, 39)
        Me.panelFooter.TabIndex = 2
        '
        'FormUpdateEwaybillResponse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(640, 216)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormUpdateEwaybillResponse"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update E Way Bill Response"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxDetails.ResumeLayout(False)
        Me.GroupBoxDetails.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxDetails As System.Windows.Forms.GroupBox
    Friend WithEvents LabelBillNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelEwbNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxEwbNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelEwbDt As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerEwbDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelEwbValidTill As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerEwbValidTill As System.Windows.Forms.DateTimePicker
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
End Class
End Namespace
