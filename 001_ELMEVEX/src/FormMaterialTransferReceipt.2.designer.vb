Namespace ELMEVEX
Partial Class FormMaterialTransferReceipt
    Inherits System.Windows.Forms.Form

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
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton()
        Me.LabelTRNo = New System.Windows.Forms.Label()
        Me.TextBoxTRNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePickerTrDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelBranch = New System.Windows.Forms.Label()
        Me.TextBoxBranchName = New System.Windows.Forms.TextBox()
        Me.LabelMrtNo = New System.Windows.Forms.Label()
        Me.TextBoxMtrNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePickerMtrDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelName = New System.Windows.Forms.Label()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.LblWarehouse = New System.Windows.Forms.Label()
        Me.TxtWarehouse = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.LabelPaymentCaption = New System.Windows.Forms.Label()
        Me.GridDetails = New AxFPUSpreadADO.AxfpSpread()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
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
        'ToolBarButton10
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        'Header: receipt number and date, branch; the transfer received, the warehouse it left and the one it comes into
        Me.LabelTRNo.Location = New System.Drawing.Point(12, 50)
        Me.LabelTRNo.Name = "LabelTRNo"
        Me.LabelTRNo.Size = New System.Drawing.Size(90, 18)
        Me.LabelTRNo.Text = "TR No"
        Me.TextBoxTRNo.Location = New System.Drawing.Point(108, 48)
        Me.TextBoxTRNo.Name = "TextBoxTRNo"
        Me.TextBoxTRNo.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTRNo.TabIndex = 0
        Me.Label1.Location = New System.Drawing.Point(220, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.Text = "TR Date"
        Me.DateTimePickerTrDate.Location = New System.Drawing.Point(286, 48)
        Me.DateTimePickerTrDate.Name = "DateTimePickerTrDate"
        Me.DateTimePickerTrDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerTrDate.TabIndex = 1
        Me.DateTimePickerTrDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.LabelBranch.Location = New System.Drawing.Point(410, 50)
        Me.LabelBranch.Name = "LabelBranch"
        Me.LabelBranch.Size = New System.Drawing.Size(60, 18)
        Me.LabelBranch.Text = "Branch"
        Me.TextBoxBranchName.Location = New System.Drawing.Point(476, 48)
        Me.TextBoxBranchName.Name = "TextBoxBranchName"
        Me.TextBoxBranchName.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxBranchName.TabIndex = 2
        Me.LabelMrtNo.Location = New System.Drawing.Point(12, 78)
        Me.LabelMrtNo.Name = "LabelMrtNo"
        Me.LabelMrtNo.Size = New System.Drawing.Size(90, 18)
        Me.LabelMrtNo.Text = "IT No"
        Me.TextBoxMtrNo.Location = New System.Drawing.Point(108, 76)
        Me.TextBoxMtrNo.Name = "TextBoxMtrNo"
        Me.TextBoxMtrNo.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxMtrNo.TabIndex = 3
        Me.Label3.Location = New System.Drawing.Point(220, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.Text = "IT Date"
        Me.DateTimePickerMtrDate.Location = New System.Drawing.Point(286, 76)
        Me.DateTimePickerMtrDate.Name = "DateTimePickerMtrDate"
        Me.DateTimePickerMtrDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerMtrDate.TabIndex = 4
        Me.DateTimePickerMtrDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.LabelName.Location = New System.Drawing.Point(12, 106)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.Size = New System.Drawing.Size(90, 18)
        Me.LabelName.Text = "From Warehouse"
        Me.TextBoxName.Location = New System.Drawing.Point(108, 104)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(200, 21)
        Me.TextBoxName.TabIndex = 5
        Me.LblWarehouse.Location = New System.Drawing.Point(320, 106)
        Me.LblWarehouse.Name = "LblWarehouse"
        Me.LblWarehouse.Size = New System.Drawing.Size(80, 18)
        Me.LblWarehouse.Text = "To Warehouse"
        Me.TxtWarehouse.Location = New System.Drawing.Point(406, 104)
        Me.TxtWarehouse.Name = "TxtWarehouse"
        Me.TxtWarehouse.Size = New System.Drawing.Size(200, 21)
        Me.TxtWarehouse.TabIndex = 6
        Me.Label2.Location = New System.Drawing.Point(12, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 18)
        Me.Label2.Text = "Remarks"
        Me.TextBoxRemarks.Location = New System.Drawing.Point(108, 132)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(498, 21)
        Me.TextBoxRemarks.TabIndex = 7
        Me.LabelPaymentCaption.ForeColor = System.Drawing.Color.Red
        Me.LabelPaymentCaption.Location = New System.Drawing.Point(620, 134)
        Me.LabelPaymentCaption.Name = "LabelPaymentCaption"
        Me.LabelPaymentCaption.Size = New System.Drawing.Size(270, 18)
        Me.LabelPaymentCaption.Visible = False
        'GridDetails: the lines (columns COLSel .. COLSerial)
        Me.GridDetails.Location = New System.Drawing.Point(12, 160)
        Me.GridDetails.MaxCols = 19
        Me.GridDetails.MaxRows = 1
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(876, 320)
        Me.GridDetails.TabIndex = 8
        'FormMaterialTransferReceipt
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelTRNo, Me.TextBoxTRNo, Me.Label1, Me.DateTimePickerTrDate, Me.LabelBranch, Me.TextBoxBranchName, Me.LabelMrtNo, Me.TextBoxMtrNo, Me.Label3, Me.DateTimePickerMtrDate, Me.LabelName, Me.TextBoxName, Me.LblWarehouse, Me.TxtWarehouse, Me.Label2, Me.TextBoxRemarks, Me.LabelPaymentCaption, Me.GridDetails})
        Me.KeyPreview = True
        Me.Name = "FormMaterialTransferReceipt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Transfer Receipt"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
