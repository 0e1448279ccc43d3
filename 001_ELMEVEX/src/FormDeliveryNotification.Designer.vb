Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDeliveryNotification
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
    Friend WithEvents LabelNfyNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxNfyNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelNfyDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerNfyDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDispatchNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxDispatchNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelDriver As System.Windows.Forms.Label
    Friend WithEvents TextBoxDriver As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelTotalQty As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotalQty As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread

    'Required by the Windows Form Designer; plain layout of the controls the code uses.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.LabelNfyNo = New System.Windows.Forms.Label()
        Me.TextBoxNfyNo = New System.Windows.Forms.TextBox()
        Me.LabelNfyDate = New System.Windows.Forms.Label()
        Me.DateTimePickerNfyDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelDispatchNo = New System.Windows.Forms.Label()
        Me.TextBoxDispatchNo = New System.Windows.Forms.TextBox()
        Me.LabelDriver = New System.Windows.Forms.Label()
        Me.TextBoxDriver = New System.Windows.Forms.TextBox()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.LabelTotalQty = New System.Windows.Forms.Label()
        Me.TextBoxTotalQty = New System.Windows.Forms.TextBox()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Wrappable = False
        'ToolBarButton1
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        'ToolBarButton2
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        'ToolBarButton3
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        'ToolBarButton4
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'ToolBarButton5
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        'ToolBarButton6
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        'ToolBarButton7
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        'ToolBarButton8
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        'ToolBarButton9
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.LabelNfyNo.Location = New System.Drawing.Point(12, 50)
        Me.LabelNfyNo.Name = "LabelNfyNo"
        Me.LabelNfyNo.Size = New System.Drawing.Size(90, 18)
        Me.LabelNfyNo.Text = "DN No"
        Me.TextBoxNfyNo.Location = New System.Drawing.Point(108, 48)
        Me.TextBoxNfyNo.Name = "TextBoxNfyNo"
        Me.TextBoxNfyNo.Size = New System.Drawing.Size(100, 21)
        Me.LabelNfyDate.Location = New System.Drawing.Point(220, 50)
        Me.LabelNfyDate.Name = "LabelNfyDate"
        Me.LabelNfyDate.Size = New System.Drawing.Size(60, 18)
        Me.LabelNfyDate.Text = "DN Date"
        Me.DateTimePickerNfyDate.Location = New System.Drawing.Point(286, 48)
        Me.DateTimePickerNfyDate.Name = "DateTimePickerNfyDate"
        Me.DateTimePickerNfyDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerNfyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.LabelDispatchNo.Location = New System.Drawing.Point(12, 78)
        Me.LabelDispatchNo.Name = "LabelDispatchNo"
        Me.LabelDispatchNo.Size = New System.Drawing.Size(90, 18)
        Me.LabelDispatchNo.Text = "DP No"
        Me.TextBoxDispatchNo.Location = New System.Drawing.Point(108, 76)
        Me.TextBoxDispatchNo.Name = "TextBoxDispatchNo"
        Me.TextBoxDispatchNo.Size = New System.Drawing.Size(100, 21)
        Me.LabelDriver.Location = New System.Drawing.Point(220, 78)
        Me.LabelDriver.Name = "LabelDriver"
        Me.LabelDriver.Size = New System.Drawing.Size(60, 18)
        Me.LabelDriver.Text = "Driver"
        Me.TextBoxDriver.Location = New System.Drawing.Point(286, 76)
        Me.TextBoxDriver.Name = "TextBoxDriver"
        Me.TextBoxDriver.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxDriver.ReadOnly = True
        Me.LabelRemarks.Location = New System.Drawing.Point(12, 106)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(90, 18)
        Me.LabelRemarks.Text = "Remarks"
        Me.TextBoxRemarks.Location = New System.Drawing.Point(108, 104)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(498, 21)
        Me.LabelTotalQty.Location = New System.Drawing.Point(620, 106)
        Me.LabelTotalQty.Name = "LabelTotalQty"
        Me.LabelTotalQty.Size = New System.Drawing.Size(80, 18)
        Me.LabelTotalQty.Text = "Total Qty"
        Me.TextBoxTotalQty.Location = New System.Drawing.Point(706, 104)
        Me.TextBoxTotalQty.Name = "TextBoxTotalQty"
        Me.TextBoxTotalQty.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTotalQty.ReadOnly = True
        Me.GridDetails.Location = New System.Drawing.Point(12, 140)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(876, 320)
        Me.GridDetails.MaxCols = 5
        Me.GridDetails.MaxRows = 1
        'FormDeliveryNotification
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelNfyNo, Me.TextBoxNfyNo, Me.LabelNfyDate, Me.DateTimePickerNfyDate, Me.LabelDispatchNo, Me.TextBoxDispatchNo, Me.LabelDriver, Me.TextBoxDriver, Me.LabelRemarks, Me.TextBoxRemarks, Me.LabelTotalQty, Me.TextBoxTotalQty, Me.GridDetails})
        Me.KeyPreview = True
        Me.Name = "FormDeliveryNotification"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delivery Notification"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
