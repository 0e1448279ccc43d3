' Designer part of FormUpdateEInvoiceResponse: the bill, its customer, and the IRN, acknowledgement number and date to store.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUpdateEInvoiceResponse
    Inherits System.Windows.Forms.Form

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
        Me.LabelIrn = New System.Windows.Forms.Label()
        Me.TextBoxIrn = New System.Windows.Forms.TextBox()
        Me.LabelAckDt = New System.Windows.Forms.Label()
        Me.DateTimePickerAckDt = New System.Windows.Forms.DateTimePicker()
        Me.LabelAckNo = New System.Windows.Forms.Label()
        Me.TextBoxAckNo = New System.Windows.Forms.TextBox()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDetails.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(640, 45)
        Me.PanelHeader.TabIndex = 0
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(380, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(250, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Update E Invoice Response"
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
        Me.ToolBarButton1.ImageIndex = 6
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Help"
        Me.ToolBarButton1.Text = "Searc&h"
        Me.ToolBarButton2.ImageIndex = 3
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Save"
        Me.ToolBarButton2.Text = "&Save"
        Me.ToolBarButton3.ImageIndex = 4
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Mode"
        Me.ToolBarButton3.Text = "&Cancel"
        Me.ToolBarButton4.ImageIndex = 5
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Tag = "Exit"
        Me.ToolBarButton4.Text = "E&xit"
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxDetails)
        Me.PanelBody.Location = New System.Drawing.Point(0, 45)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(640, 132)
        Me.PanelBody.TabIndex = 1
        Me.GroupBoxDetails.Controls.Add(Me.LabelBillNo)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxBillNo)
        Me.GroupBoxDetails.Controls.Add(Me.LabelCustomer)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxCustomer)
        Me.GroupBoxDetails.Controls.Add(Me.LabelIrn)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxIrn)
        Me.GroupBoxDetails.Controls.Add(Me.LabelAckDt)
        Me.GroupBoxDetails.Controls.Add(Me.DateTimePickerAckDt)
        Me.GroupBoxDetails.Controls.Add(Me.LabelAckNo)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxAckNo)
        Me.GroupBoxDetails.Location = New System.Drawing.Point(6, 2)
        Me.GroupBoxDetails.Name = "GroupBoxDetails"
        Me.GroupBoxDetails.Size = New System.Drawing.Size(626, 120)
        Me.GroupBoxDetails.TabIndex = 0
        Me.GroupBoxDetails.TabStop = False
        Me.LabelBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelBillNo.Location = New System.Drawing.Point(8, 21)
        Me.LabelBillNo.Name = "LabelBillNo"
        Me.LabelBillNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelBillNo.TabIndex = 0
        Me.LabelBillNo.Text = "Bill No"
        Me.TextBoxBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxBillNo.Location = New System.Drawing.Point(113, 18)
        Me.TextBoxBillNo.Name = "TextBoxBillNo"
        Me.TextBoxBillNo.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxBillNo.TabIndex = 1
        Me.TextBoxBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBillNo.MaxLength = 20
        Me.LabelCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelCustomer.Location = New System.Drawing.Point(321, 21)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(100, 16)
        Me.LabelCustomer.TabIndex = 2
        Me.LabelCustomer.Text = "Customer"
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxCustomer.Location = New System.Drawing.Point(426, 18)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxCustomer.TabIndex = 3
        Me.TextBoxCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomer.ReadOnly = True
        Me.LabelIrn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelIrn.Location = New System.Drawing.Point(8, 51)
        Me.LabelIrn.Name = "LabelIrn"
        Me.LabelIrn.Size = New System.Drawing.Size(100, 16)
        Me.LabelIrn.TabIndex = 4
        Me.LabelIrn.Text = "IRN"
        Me.TextBoxIrn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxIrn.Location = New System.Drawing.Point(113, 48)
        Me.TextBoxIrn.Name = "TextBoxIrn"
        Me.TextBoxIrn.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxIrn.TabIndex = 5
        Me.TextBoxIrn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxIrn.MaxLength = 64
        Me.LabelAckDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelAckDt.Location = New System.Drawing.Point(321, 51)
        Me.LabelAckDt.Name = "LabelAckDt"
        Me.LabelAckDt.Size = New System.Drawing.Size(100, 16)
        Me.LabelAckDt.TabIndex = 6
        Me.LabelAckDt.Text = "Ack Date"
        Me.DateTimePickerAckDt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.DateTimePickerAckDt.Location = New System.Drawing.Point(426, 48)
        Me.DateTimePickerAckDt.Name = "DateTimePickerAckDt"
        Me.DateTimePickerAckDt.Size = New System.Drawing.Size(193, 21)
        Me.DateTimePickerAckDt.TabIndex = 7
        Me.DateTimePickerAckDt.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerAckDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.LabelAckNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelAckNo.Location = New System.Drawing.Point(8, 81)
        Me.LabelAckNo.Name = "LabelAckNo"
        Me.LabelAckNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelAckNo.TabIndex = 8
        Me.LabelAckNo.Text = "Ack No"
        Me.TextBoxAckNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxAckNo.Location = New System.Drawing.Point(113, 78)
        Me.TextBoxAckNo.Name = "TextBoxAckNo"
        Me.TextBoxAckNo.Size = New System.Drawing.Size(193, 21)
        Me.TextBoxAckNo.TabIndex = 9
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 177)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(640, 39)
        Me.panelFooter.TabIndex = 2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(640, 216)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormUpdateEInvoiceResponse"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update E Invoice Response"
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
    Friend WithEvents LabelIrn As System.Windows.Forms.Label
    Friend WithEvents TextBoxIrn As System.Windows.Forms.TextBox
    Friend WithEvents LabelAckDt As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerAckDt As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelAckNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxAckNo As System.Windows.Forms.TextBox
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
End Class
End Namespace
