Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTransporterMaster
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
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
        Me.GroupBoxTransporter = New System.Windows.Forms.GroupBox
        Me.LabelTransCode = New System.Windows.Forms.Label
        Me.TextBoxTransCode = New System.Windows.Forms.TextBox
        Me.LabelTransportName = New System.Windows.Forms.Label
        Me.TextBoxTransportName = New System.Windows.Forms.TextBox
        Me.LabelGSTIN = New System.Windows.Forms.Label
        Me.TextBoxGSTIN = New System.Windows.Forms.TextBox
        Me.LabelVehicleNumber = New System.Windows.Forms.Label
        Me.TextBoxVehicleNumber = New System.Windows.Forms.TextBox
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxTransporter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.Button2)
        Me.PanelHeader.Controls.Add(Me.Button3)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(510, 45)
        Me.PanelHeader.TabIndex = 2
        Me.PanelHeader.TabStop = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(450, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 122
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(479, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 121
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(390, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(110, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Transporter"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(508, 41)
        Me.tbrGeneral.TabIndex = 3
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
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxTransporter)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(510, 140)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxTransporter
        '
        Me.GroupBoxTransporter.Controls.Add(Me.LabelTransCode)
        Me.GroupBoxTransporter.Controls.Add(Me.TextBoxTransCode)
        Me.GroupBoxTransporter.Controls.Add(Me.LabelTransportName)
        Me.GroupBoxTransporter.Controls.Add(Me.TextBoxTransportName)
        Me.GroupBoxTransporter.Controls.Add(Me.LabelGSTIN)
        Me.GroupBoxTransporter.Controls.Add(Me.TextBoxGSTIN)
        Me.GroupBoxTransporter.Controls.Add(Me.LabelVehicleNumber)
        Me.GroupBoxTransporter.Controls.Add(Me.TextBoxVehicleNumber)
        Me.GroupBoxTransporter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTransporter.Location = New System.Drawing.Point(7, 4)
        Me.GroupBoxTransporter.Name = "GroupBoxTransporter"
        Me.GroupBoxTransporter.Size = New System.Drawing.Size(477, 128)
        Me.GroupBoxTransporter.TabIndex = 0
        Me.GroupBoxTransporter.TabStop = False
        '
        'LabelTransCode
        '
        Me.LabelTransCode.AutoSize = True
        Me.LabelTransCode.Location = New System.Drawing.Point(8, 19)
        Me.LabelTransCode.Name = "LabelTransCode"
        Me.LabelTransCode.Size = New System.Drawing.Size(80, 15)
        Me.LabelTransCode.TabIndex = 0
        Me.LabelTransCode.Text = "Code"
        '
        'TextBoxTransCode
        '
        Me.TextBoxTransCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTransCode.Location = New System.Drawing.Point(120, 16)
        Me.TextBoxTransCode.MaxLength = 10
        Me.TextBoxTransCode.Name = "TextBoxTransCode"
        Me.TextBoxTransCode.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTransCode.TabIndex = 0
        '
        'LabelTransportName
        '
        Me.LabelTransportName.AutoSize = True
        Me.LabelTransportName.Location = New System.Drawing.Point(8, 46)
        Me.LabelTransportName.Name = "LabelTransportName"
        Me.LabelTransportName.Size = New System.Drawing.Size(80, 15)
        Me.LabelTransportName.TabIndex = 0
        Me.LabelTransportName.Text = "Transporter Name"
        '
        'TextBoxTransportName
        '
        Me.TextBoxTransportName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTransportName.Location = New System.Drawing.Point(120, 43)
        Me.TextBoxTransportName.MaxLength = 100
        Me.TextBoxTransportName.Name = "TextBoxTransportName"
        Me.TextBoxTransportName.Size = New System.Drawing.Size(340, 21)
        Me.TextBoxTransportName.TabIndex = 1
        '
        'LabelGSTIN
        '
        Me.LabelGSTIN.AutoSize = True
        Me.LabelGSTIN.Location = New System.Drawing.Point(8, 73)
        Me.LabelGSTIN.Name = "LabelGSTIN"
        Me.LabelGSTIN.Size = New System.Drawing.Size(80, 15)
        Me.LabelGSTIN.TabIndex = 0
        Me.LabelGSTIN.Text = "GSTIN"
        '
        'TextBoxGSTIN
        '
        Me.TextBoxGSTIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxGSTIN.Location = New System.Drawing.Point(120, 70)
        Me.TextBoxGSTIN.MaxLength = 15
        Me.TextBoxGSTIN.Name = "TextBoxGSTIN"
        Me.TextBoxGSTIN.Size = New System.Drawing.Size(160, 21)
        Me.TextBoxGSTIN.TabIndex = 2
        '
        'LabelVehicleNumber
        '
        Me.LabelVehicleNumber.AutoSize = True
        Me.LabelVehicleNumber.Location = New System.Drawing.Point(8, 100)
        Me.LabelVehicleNumber.Name = "LabelVehicleNumber"
        Me.LabelVehicleNumber.Size = New System.Drawing.Size(80, 15)
        Me.LabelVehicleNumber.TabIndex = 0
        Me.LabelVehicleNumber.Text = "Vehicle Number"
        '
        'TextBoxVehicleNumber
        '
        Me.TextBoxVehicleNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxVehicleNumber.Location = New System.Drawing.Point(120, 97)
        Me.TextBoxVehicleNumber.MaxLength = 20
        Me.TextBoxVehicleNumber.Name = "TextBoxVehicleNumber"
        Me.TextBoxVehicleNumber.Size = New System.Drawing.Size(160, 21)
        Me.TextBoxVehicleNumber.TabIndex = 3
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 183)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(510, 45)
        Me.panelFooter.TabIndex = 0
        '
        'FormTransporterMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(511, 227)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormTransporterMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transporter"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxTransporter.ResumeLayout(False)
        Me.GroupBoxTransporter.PerformLayout()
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
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxTransporter As System.Windows.Forms.GroupBox
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelTransCode As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransCode As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransportName As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransportName As System.Windows.Forms.TextBox
    Friend WithEvents LabelGSTIN As System.Windows.Forms.Label
    Friend WithEvents TextBoxGSTIN As System.Windows.Forms.TextBox
    Friend WithEvents LabelVehicleNumber As System.Windows.Forms.Label
    Friend WithEvents TextBoxVehicleNumber As System.Windows.Forms.TextBox
End Class
End Namespace
