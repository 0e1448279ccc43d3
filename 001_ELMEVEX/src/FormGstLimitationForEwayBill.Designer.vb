Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGstLimitationForEwayBill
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
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.GroupBoxLimit = New System.Windows.Forms.GroupBox()
        Me.LabelGstValue = New System.Windows.Forms.Label()
        Me.TextBoxGstValue = New System.Windows.Forms.TextBox()
        Me.LabelIgstValue = New System.Windows.Forms.Label()
        Me.TextBoxIgstValue = New System.Windows.Forms.TextBox()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxLimit.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(322, 40)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(20, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(270, 25)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "GST Limitation For Eway Bill"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxLimit)
        Me.PanelBody.Location = New System.Drawing.Point(0, 40)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(322, 84)
        Me.PanelBody.TabIndex = 1
        '
        'GroupBoxLimit
        '
        Me.GroupBoxLimit.Controls.Add(Me.LabelGstValue)
        Me.GroupBoxLimit.Controls.Add(Me.TextBoxGstValue)
        Me.GroupBoxLimit.Controls.Add(Me.LabelIgstValue)
        Me.GroupBoxLimit.Controls.Add(Me.TextBoxIgstValue)
        Me.GroupBoxLimit.Location = New System.Drawing.Point(6, 0)
        Me.GroupBoxLimit.Name = "GroupBoxLimit"
        Me.GroupBoxLimit.Size = New System.Drawing.Size(308, 78)
        Me.GroupBoxLimit.TabIndex = 0
        Me.GroupBoxLimit.TabStop = False
        '
        'LabelGstValue
        '
        Me.LabelGstValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelGstValue.Location = New System.Drawing.Point(9, 19)
        Me.LabelGstValue.Name = "LabelGstValue"
        Me.LabelGstValue.Size = New System.Drawing.Size(150, 16)
        Me.LabelGstValue.TabIndex = 0
        Me.LabelGstValue.Text = "GST Value (within state)"
        '
        'TextBoxGstValue
        '
        Me.TextBoxGstValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxGstValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxGstValue.Location = New System.Drawing.Point(170, 16)
        Me.TextBoxGstValue.MaxLength = 15
        Me.TextBoxGstValue.Name = "TextBoxGstValue"
        Me.TextBoxGstValue.Size = New System.Drawing.Size(125, 21)
        Me.TextBoxGstValue.TabIndex = 1
        Me.TextBoxGstValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelIgstValue
        '
        Me.LabelIgstValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelIgstValue.Location = New System.Drawing.Point(9, 49)
        Me.LabelIgstValue.Name = "LabelIgstValue"
        Me.LabelIgstValue.Size = New System.Drawing.Size(155, 16)
        Me.LabelIgstValue.TabIndex = 2
        Me.LabelIgstValue.Text = "IGST Value (other states)"
        '
        'TextBoxIgstValue
        '
        Me.TextBoxIgstValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxIgstValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxIgstValue.Location = New System.Drawing.Point(170, 46)
        Me.TextBoxIgstValue.MaxLength = 15
        Me.TextBoxIgstValue.Name = "TextBoxIgstValue"
        Me.TextBoxIgstValue.Size = New System.Drawing.Size(125, 21)
        Me.TextBoxIgstValue.TabIndex = 3
        Me.TextBoxIgstValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.ButtonSave)
        Me.panelFooter.Location = New System.Drawing.Point(0, 124)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(322, 39)
        Me.panelFooter.TabIndex = 2
        '
        'ButtonSave
        '
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonSave.Location = New System.Drawing.Point(99, 5)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(124, 28)
        Me.ButtonSave.TabIndex = 0
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'FormGstLimitationForEwayBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(322, 163)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormGstLimitationForEwayBill"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GST Limitation For Eway Bill"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxLimit.ResumeLayout(False)
        Me.GroupBoxLimit.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxLimit As System.Windows.Forms.GroupBox
    Friend WithEvents LabelGstValue As System.Windows.Forms.Label
    Friend WithEvents TextBoxGstValue As System.Windows.Forms.TextBox
    Friend WithEvents LabelIgstValue As System.Windows.Forms.Label
    Friend WithEvents TextBoxIgstValue As System.Windows.Forms.TextBox
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
End Class
End Namespace
