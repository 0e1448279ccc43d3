Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFollowUp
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
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.LabelFrom = New System.Windows.Forms.Label
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker
        Me.LabelTo = New System.Windows.Forms.Label
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.CmbStatus = New System.Windows.Forms.ComboBox
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.GridQuotation = New System.Windows.Forms.DataGridView
        Me.LabelFollowUpDate = New System.Windows.Forms.Label
        Me.DateTimePickerFollowUp = New System.Windows.Forms.DateTimePicker
        Me.LabelNextDate = New System.Windows.Forms.Label
        Me.DateTimePickerNext = New System.Windows.Forms.DateTimePicker
        Me.LabelQuoStatus = New System.Windows.Forms.Label
        Me.CmbQuoStatus = New System.Windows.Forms.ComboBox
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        Me.GridHistory = New System.Windows.Forms.DataGridView
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(900, 45)
        Me.PanelHeader.TabIndex = 1
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(700, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Follow Up"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelFrom)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFrom)
        Me.PanelBody.Controls.Add(Me.LabelTo)
        Me.PanelBody.Controls.Add(Me.DateTimePickerTo)
        Me.PanelBody.Controls.Add(Me.LabelStatus)
        Me.PanelBody.Controls.Add(Me.CmbStatus)
        Me.PanelBody.Controls.Add(Me.ButtonLoad)
        Me.PanelBody.Controls.Add(Me.GridQuotation)
        Me.PanelBody.Controls.Add(Me.LabelFollowUpDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFollowUp)
        Me.PanelBody.Controls.Add(Me.LabelNextDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerNext)
        Me.PanelBody.Controls.Add(Me.LabelQuoStatus)
        Me.PanelBody.Controls.Add(Me.CmbQuoStatus)
        Me.PanelBody.Controls.Add(Me.LabelRemarks)
        Me.PanelBody.Controls.Add(Me.TextBoxRemarks)
        Me.PanelBody.Controls.Add(Me.ButtonSave)
        Me.PanelBody.Controls.Add(Me.ButtonDelete)
        Me.PanelBody.Controls.Add(Me.GridHistory)
        Me.PanelBody.Controls.Add(Me.ButtonClose)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(900, 530)
        Me.PanelBody.TabIndex = 0
        '
        'LabelFrom
        '
        Me.LabelFrom.Location = New System.Drawing.Point(10, 15)
        Me.LabelFrom.Name = "LabelFrom"
        Me.LabelFrom.Size = New System.Drawing.Size(60, 15)
        Me.LabelFrom.TabIndex = 1
        Me.LabelFrom.Text = "From"
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.Location = New System.Drawing.Point(70, 12)
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        Me.DateTimePickerFrom.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerFrom.TabIndex = 2
        Me.DateTimePickerFrom.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelTo
        '
        Me.LabelTo.Location = New System.Drawing.Point(185, 15)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(30, 15)
        Me.LabelTo.TabIndex = 3
        Me.LabelTo.Text = "To"
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.Location = New System.Drawing.Point(215, 12)
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        Me.DateTimePickerTo.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerTo.TabIndex = 4
        Me.DateTimePickerTo.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelStatus
        '
        Me.LabelStatus.Location = New System.Drawing.Point(330, 15)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.Size = New System.Drawing.Size(50, 15)
        Me.LabelStatus.TabIndex = 5
        Me.LabelStatus.Text = "Status"
        '
        'CmbStatus
        '
        Me.CmbStatus.Location = New System.Drawing.Point(380, 12)
        Me.CmbStatus.Name = "CmbStatus"
        Me.CmbStatus.Size = New System.Drawing.Size(120, 21)
        Me.CmbStatus.TabIndex = 6
        Me.CmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ButtonLoad
        '
        Me.ButtonLoad.Location = New System.Drawing.Point(515, 10)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(80, 25)
        Me.ButtonLoad.TabIndex = 7
        Me.ButtonLoad.Text = "Load"
        '
        'GridQuotation
        '
        Me.GridQuotation.Location = New System.Drawing.Point(10, 45)
        Me.GridQuotation.Name = "GridQuotation"
        Me.GridQuotation.Size = New System.Drawing.Size(880, 220)
        Me.GridQuotation.TabIndex = 8
        Me.GridQuotation.AllowUserToAddRows = False
        Me.GridQuotation.ReadOnly = True
        '
        'LabelFollowUpDate
        '
        Me.LabelFollowUpDate.Location = New System.Drawing.Point(10, 280)
        Me.LabelFollowUpDate.Name = "LabelFollowUpDate"
        Me.LabelFollowUpDate.Size = New System.Drawing.Size(110, 15)
        Me.LabelFollowUpDate.TabIndex = 9
        Me.LabelFollowUpDate.Text = "Follow Up Date"
        '
        'DateTimePickerFollowUp
        '
        Me.DateTimePickerFollowUp.Location = New System.Drawing.Point(120, 277)
        Me.DateTimePickerFollowUp.Name = "DateTimePickerFollowUp"
        Me.DateTimePickerFollowUp.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerFollowUp.TabIndex = 10
        Me.DateTimePickerFollowUp.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFollowUp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelNextDate
        '
        Me.LabelNextDate.Location = New System.Drawing.Point(240, 280)
        Me.LabelNextDate.Name = "LabelNextDate"
        Me.LabelNextDate.Size = New System.Drawing.Size(110, 15)
        Me.LabelNextDate.TabIndex = 11
        Me.LabelNextDate.Text = "Next Follow Up"
        '
        'DateTimePickerNext
        '
        Me.DateTimePickerNext.Location = New System.Drawing.Point(350, 277)
        Me.DateTimePickerNext.Name = "DateTimePickerNext"
        Me.DateTimePickerNext.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerNext.TabIndex = 12
        Me.DateTimePickerNext.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerNext.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelQuoStatus
        '
        Me.LabelQuoStatus.Location = New System.Drawing.Point(470, 280)
        Me.LabelQuoStatus.Name = "LabelQuoStatus"
        Me.LabelQuoStatus.Size = New System.Drawing.Size(110, 15)
        Me.LabelQuoStatus.TabIndex = 13
        Me.LabelQuoStatus.Text = "Quotation Status"
        '
        'CmbQuoStatus
        '
        Me.CmbQuoStatus.Location = New System.Drawing.Point(580, 277)
        Me.CmbQuoStatus.Name = "CmbQuoStatus"
        Me.CmbQuoStatus.Size = New System.Drawing.Size(120, 21)
        Me.CmbQuoStatus.TabIndex = 14
        Me.CmbQuoStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelRemarks
        '
        Me.LabelRemarks.Location = New System.Drawing.Point(10, 308)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(110, 15)
        Me.LabelRemarks.TabIndex = 15
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.Location = New System.Drawing.Point(120, 305)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(580, 21)
        Me.TextBoxRemarks.TabIndex = 16
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(715, 275)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(80, 25)
        Me.ButtonSave.TabIndex = 17
        Me.ButtonSave.Text = "Save"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(805, 275)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(80, 25)
        Me.ButtonDelete.TabIndex = 18
        Me.ButtonDelete.Text = "Delete"
        '
        'GridHistory
        '
        Me.GridHistory.Location = New System.Drawing.Point(10, 335)
        Me.GridHistory.Name = "GridHistory"
        Me.GridHistory.Size = New System.Drawing.Size(880, 150)
        Me.GridHistory.TabIndex = 19
        Me.GridHistory.AllowUserToAddRows = False
        Me.GridHistory.ReadOnly = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(805, 495)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 25)
        Me.ButtonClose.TabIndex = 20
        Me.ButtonClose.Text = "Close"
        '
        'FormFollowUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(901, 575)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormFollowUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Follow Up"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelFrom As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents CmbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents GridQuotation As System.Windows.Forms.DataGridView
    Friend WithEvents LabelFollowUpDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFollowUp As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelNextDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerNext As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelQuoStatus As System.Windows.Forms.Label
    Friend WithEvents CmbQuoStatus As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents GridHistory As System.Windows.Forms.DataGridView
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
End Namespace

