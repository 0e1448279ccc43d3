Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportScheduler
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
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButtonSave = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonMode = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonExit = New System.Windows.Forms.ToolBarButton
        Me.GridSchedule = New System.Windows.Forms.DataGridView
        Me.ColScheduleId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColReportName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColFrequency = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.ColTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColEmail = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.GridSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonSave, Me.ToolBarButtonMode, Me.ToolBarButtonExit})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.ToolBarButtonSave.ImageIndex = 3
        Me.ToolBarButtonSave.Tag = "Save"
        Me.ToolBarButtonSave.Text = "&Save"
        Me.ToolBarButtonMode.ImageIndex = 4
        Me.ToolBarButtonMode.Tag = "Mode"
        Me.ToolBarButtonMode.Text = "&Cancel"
        Me.ToolBarButtonExit.ImageIndex = 5
        Me.ToolBarButtonExit.Tag = "Exit"
        Me.ToolBarButtonExit.Text = "E&xit"
        '
        'GridSchedule
        '
        Me.GridSchedule.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColScheduleId, Me.ColReportName, Me.ColFrequency, Me.ColTime, Me.ColEmail})
        Me.GridSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSchedule.Name = "GridSchedule"
        Me.ColScheduleId.HeaderText = "Id"
        Me.ColScheduleId.Name = "ColScheduleId"
        Me.ColScheduleId.Visible = False
        Me.ColReportName.HeaderText = "Report"
        Me.ColReportName.Name = "ColReportName"
        Me.ColReportName.Width = 220
        Me.ColFrequency.HeaderText = "Frequency"
        Me.ColFrequency.Name = "ColFrequency"
        Me.ColTime.HeaderText = "Time"
        Me.ColTime.Name = "ColTime"
        Me.ColEmail.HeaderText = "Mail To"
        Me.ColEmail.Name = "ColEmail"
        Me.ColEmail.Width = 200
        '
        'frmReportScheduler
        '
        Me.ClientSize = New System.Drawing.Size(680, 360)
        Me.Controls.Add(Me.GridSchedule)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmReportScheduler"
        Me.Text = "Report Scheduler"
        CType(Me.GridSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButtonSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonMode As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents GridSchedule As System.Windows.Forms.DataGridView
    Friend WithEvents ColScheduleId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColReportName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFrequency As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEmail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
