Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCRMReminderold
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCRMReminderold))
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblAlert = New System.Windows.Forms.Label()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.rdTypeActive = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GrdProduct = New AxFPSpreadADO.AxfpSpread()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.panelFooter.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.GrdProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.Button1)
        Me.panelFooter.Controls.Add(Me.lblAlert)
        Me.panelFooter.Location = New System.Drawing.Point(0, 501)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(1261, 35)
        Me.panelFooter.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(1165, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 28)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "Export Excel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblAlert
        '
        Me.lblAlert.AutoSize = True
        Me.lblAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlert.ForeColor = System.Drawing.Color.Blue
        Me.lblAlert.Location = New System.Drawing.Point(602, 10)
        Me.lblAlert.Name = "lblAlert"
        Me.lblAlert.Size = New System.Drawing.Size(57, 17)
        Me.lblAlert.TabIndex = 0
        Me.lblAlert.Text = "Label1"
        Me.lblAlert.Visible = False
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.rdTypeActive)
        Me.PanelHeader.Controls.Add(Me.Label5)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(1261, 34)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(-1, 1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(1261, 32)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "CRM Schedule Reminder"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdTypeActive
        '
        Me.rdTypeActive.AutoSize = True
        Me.rdTypeActive.Checked = True
        Me.rdTypeActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdTypeActive.Location = New System.Drawing.Point(1029, 7)
        Me.rdTypeActive.Name = "rdTypeActive"
        Me.rdTypeActive.Size = New System.Drawing.Size(74, 19)
        Me.rdTypeActive.TabIndex = 3
        Me.rdTypeActive.TabStop = True
        Me.rdTypeActive.Text = "Cold Call"
        Me.rdTypeActive.UseVisualStyleBackColor = True
        Me.rdTypeActive.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(989, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 15)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Type"
        Me.Label5.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.Panel1)
        Me.PanelBody.Location = New System.Drawing.Point(0, 34)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(1261, 469)
        Me.PanelBody.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GrdProduct)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(6, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1250, 457)
        Me.Panel1.TabIndex = 26
        '
        'GrdProduct
        '
        Me.GrdProduct.DataSource = Nothing
        Me.GrdProduct.Location = New System.Drawing.Point(3, 4)
        Me.GrdProduct.Name = "GrdProduct"
        Me.GrdProduct.OcxState = CType(resources.GetObject("GrdProduct.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdProduct.Size = New System.Drawing.Size(1241, 445)
        Me.GrdProduct.TabIndex = 5
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "orangeaddbt.png")
        Me.imgIcon.Images.SetKeyName(1, "orgedit2.png")
        Me.imgIcon.Images.SetKeyName(2, "orangedel-button.png")
        Me.imgIcon.Images.SetKeyName(3, "orangesave.png")
        Me.imgIcon.Images.SetKeyName(4, "orangedel.png")
        Me.imgIcon.Images.SetKeyName(5, "close.png")
        Me.imgIcon.Images.SetKeyName(6, "orangesearch1.png")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "orangeprintbt.png")
        Me.imgIcon.Images.SetKeyName(10, "")
        Me.imgIcon.Images.SetKeyName(11, "")
        Me.imgIcon.Images.SetKeyName(12, "")
        Me.imgIcon.Images.SetKeyName(13, "")
        Me.imgIcon.Images.SetKeyName(14, "")
        Me.imgIcon.Images.SetKeyName(15, "")
        Me.imgIcon.Images.SetKeyName(16, "")
        '
        'FormCRMReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(1261, 536)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(1300, 575)
        Me.Name = "FormCRMReminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CRM->CRM Schedule Reminder"
        Me.panelFooter.ResumeLayout(False)
        Me.panelFooter.PerformLayout()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.GrdProduct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GrdProduct As AxFPSpreadADO.AxfpSpread
    Friend WithEvents rdTypeActive As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAlert As System.Windows.Forms.Label
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
