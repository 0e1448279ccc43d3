Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSalesBillPrint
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
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.LabelNoOfCopies = New System.Windows.Forms.Label
        Me.TextBoxNoOfCopies = New System.Windows.Forms.TextBox
        Me.TextBoxToBillNo = New System.Windows.Forms.TextBox
        Me.LabelToBillNo = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.TextBoxFromBillNo = New System.Windows.Forms.TextBox
        Me.LabelFromBillNo = New System.Windows.Forms.Label
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(378, 30)
        Me.PanelHeader.TabIndex = 6
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, -1)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(375, 30)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Customize  Bill Print"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelNoOfCopies)
        Me.PanelBody.Controls.Add(Me.TextBoxNoOfCopies)
        Me.PanelBody.Controls.Add(Me.TextBoxToBillNo)
        Me.PanelBody.Controls.Add(Me.LabelToBillNo)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.TextBoxFromBillNo)
        Me.PanelBody.Controls.Add(Me.LabelFromBillNo)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Location = New System.Drawing.Point(0, 31)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(377, 154)
        Me.PanelBody.TabIndex = 7
        '
        'LabelNoOfCopies
        '
        Me.LabelNoOfCopies.AutoSize = True
        Me.LabelNoOfCopies.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelNoOfCopies.Location = New System.Drawing.Point(7, 84)
        Me.LabelNoOfCopies.Name = "LabelNoOfCopies"
        Me.LabelNoOfCopies.Size = New System.Drawing.Size(88, 13)
        Me.LabelNoOfCopies.TabIndex = 14
        Me.LabelNoOfCopies.Text = "No of Copies"
        '
        'TextBoxNoOfCopies
        '
        Me.TextBoxNoOfCopies.Location = New System.Drawing.Point(105, 77)
        Me.TextBoxNoOfCopies.Name = "TextBoxNoOfCopies"
        Me.TextBoxNoOfCopies.Size = New System.Drawing.Size(90, 20)
        Me.TextBoxNoOfCopies.TabIndex = 13
        '
        'TextBoxToBillNo
        '
        Me.TextBoxToBillNo.Location = New System.Drawing.Point(105, 43)
        Me.TextBoxToBillNo.Name = "TextBoxToBillNo"
        Me.TextBoxToBillNo.Size = New System.Drawing.Size(239, 20)
        Me.TextBoxToBillNo.TabIndex = 12
        '
        'LabelToBillNo
        '
        Me.LabelToBillNo.AutoSize = True
        Me.LabelToBillNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelToBillNo.Location = New System.Drawing.Point(7, 46)
        Me.LabelToBillNo.Name = "LabelToBillNo"
        Me.LabelToBillNo.Size = New System.Drawing.Size(68, 13)
        Me.LabelToBillNo.TabIndex = 11
        Me.LabelToBillNo.Text = "To Bill No"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonCancel.Location = New System.Drawing.Point(148, 114)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 10
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'TextBoxFromBillNo
        '
        Me.TextBoxFromBillNo.Location = New System.Drawing.Point(105, 10)
        Me.TextBoxFromBillNo.Name = "TextBoxFromBillNo"
        Me.TextBoxFromBillNo.Size = New System.Drawing.Size(239, 20)
        Me.TextBoxFromBillNo.TabIndex = 6
        '
        'LabelFromBillNo
        '
        Me.LabelFromBillNo.AutoSize = True
        Me.LabelFromBillNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelFromBillNo.Location = New System.Drawing.Point(7, 13)
        Me.LabelFromBillNo.Name = "LabelFromBillNo"
        Me.LabelFromBillNo.Size = New System.Drawing.Size(86, 13)
        Me.LabelFromBillNo.TabIndex = 5
        Me.LabelFromBillNo.Text = "From Bill No"
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(54, 114)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowReport.TabIndex = 3
        Me.ButtonShowReport.Text = "Print"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButtonExit.Location = New System.Drawing.Point(251, 114)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 23)
        Me.ButtonExit.TabIndex = 4
        Me.ButtonExit.Text = "EXIT"
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(1, 185)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(377, 37)
        Me.panelFooter.TabIndex = 8
        '
        'FormSalesBillPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(378, 222)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormSalesBillPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormSalesBillPrint"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TextBoxFromBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelFromBillNo As System.Windows.Forms.Label
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents TextBoxToBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelToBillNo As System.Windows.Forms.Label
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents LabelNoOfCopies As System.Windows.Forms.Label
    Friend WithEvents TextBoxNoOfCopies As System.Windows.Forms.TextBox
End Class
End Namespace
