Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCreditNoteApproval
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
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelDate = New System.Windows.Forms.Label()
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelTo = New System.Windows.Forms.Label()
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker()
        Me.ButtonShowReport = New System.Windows.Forms.Button()
        Me.GrdDetails = New AxFPSpreadADO.AxfpSpread()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.ButtonApprove = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(760, 36)
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.Location = New System.Drawing.Point(8, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Text = "Credit Note Approval"
        '
        'PanelBody
        '
        Me.PanelBody.Controls.Add(Me.LabelDate)
        Me.PanelBody.Controls.Add(Me.DateTimePickerFromDate)
        Me.PanelBody.Controls.Add(Me.LabelTo)
        Me.PanelBody.Controls.Add(Me.DateTimePickerToDate)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.GrdDetails)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Name = "PanelBody"
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.Location = New System.Drawing.Point(8, 12)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Text = "From"
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(56, 8)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(110, 22)
        Me.DateTimePickerFromDate.TabIndex = 0
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.Location = New System.Drawing.Point(180, 12)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Text = "To"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(210, 8)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(110, 22)
        Me.DateTimePickerToDate.TabIndex = 1
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.Location = New System.Drawing.Point(336, 6)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(80, 26)
        Me.ButtonShowReport.TabIndex = 2
        Me.ButtonShowReport.Text = "&Show"
        '
        'GrdDetails
        '
        Me.GrdDetails.Location = New System.Drawing.Point(8, 40)
        Me.GrdDetails.Name = "GrdDetails"
        Me.GrdDetails.Size = New System.Drawing.Size(740, 300)
        Me.GrdDetails.TabIndex = 3
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.Controls.Add(Me.ButtonApprove)
        Me.panelFooter.Controls.Add(Me.ButtonExit)
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(760, 40)
        '
        'ButtonApprove
        '
        Me.ButtonApprove.Location = New System.Drawing.Point(580, 7)
        Me.ButtonApprove.Name = "ButtonApprove"
        Me.ButtonApprove.Size = New System.Drawing.Size(80, 26)
        Me.ButtonApprove.TabIndex = 4
        Me.ButtonApprove.Text = "&Approve"
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(668, 7)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(80, 26)
        Me.ButtonExit.TabIndex = 5
        Me.ButtonExit.Text = "E&xit"
        '
        'FormCreditNoteApproval
        '
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.Name = "FormCreditNoteApproval"
        Me.Text = "Credit Note Approval"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        CType(Me.GrdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents GrdDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents ButtonApprove As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
End Namespace
