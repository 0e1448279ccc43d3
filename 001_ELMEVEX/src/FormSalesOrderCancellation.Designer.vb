Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSalesOrderCancellation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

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
        Me.LabelSalesOrderNo = New System.Windows.Forms.Label()
        Me.txtSalesOrderNo = New System.Windows.Forms.TextBox()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelOrderDate = New System.Windows.Forms.Label()
        Me.TextBoxOrderDate = New System.Windows.Forms.TextBox()
        Me.LabelNetAmount = New System.Windows.Forms.Label()
        Me.TextBoxNetAmount = New System.Windows.Forms.TextBox()
        Me.LabelClosedDate = New System.Windows.Forms.Label()
        Me.DateTimePickerClosedDate = New System.Windows.Forms.DateTimePicker()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(420, 41)
        Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Visible = False
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Visible = False
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Visible = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Visible = False
        'LabelSalesOrderNo
        Me.LabelSalesOrderNo.Location = New System.Drawing.Point(12, 55)
        Me.LabelSalesOrderNo.Name = "LabelSalesOrderNo"
        Me.LabelSalesOrderNo.Size = New System.Drawing.Size(100, 21)
        Me.LabelSalesOrderNo.TabIndex = 1
        Me.LabelSalesOrderNo.Text = "SO No"
        'txtSalesOrderNo
        Me.txtSalesOrderNo.Location = New System.Drawing.Point(120, 52)
        Me.txtSalesOrderNo.Name = "txtSalesOrderNo"
        Me.txtSalesOrderNo.Size = New System.Drawing.Size(120, 21)
        Me.txtSalesOrderNo.TabIndex = 2
        'LabelCustomer
        Me.LabelCustomer.Location = New System.Drawing.Point(12, 83)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(100, 21)
        Me.LabelCustomer.TabIndex = 3
        Me.LabelCustomer.Text = "Customer"
        'TextBoxCustomer
        Me.TextBoxCustomer.Location = New System.Drawing.Point(120, 80)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(260, 21)
        Me.TextBoxCustomer.TabIndex = 4
        Me.TextBoxCustomer.ReadOnly = True
        'LabelOrderDate
        Me.LabelOrderDate.Location = New System.Drawing.Point(12, 111)
        Me.LabelOrderDate.Name = "LabelOrderDate"
        Me.LabelOrderDate.Size = New System.Drawing.Size(100, 21)
        Me.LabelOrderDate.TabIndex = 5
        Me.LabelOrderDate.Text = "Order Date"
        'TextBoxOrderDate
        Me.TextBoxOrderDate.Location = New System.Drawing.Point(120, 108)
        Me.TextBoxOrderDate.Name = "TextBoxOrderDate"
        Me.TextBoxOrderDate.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxOrderDate.TabIndex = 6
        Me.TextBoxOrderDate.ReadOnly = True
        'LabelNetAmount
        Me.LabelNetAmount.Location = New System.Drawing.Point(12, 139)
        Me.LabelNetAmount.Name = "LabelNetAmount"
        Me.LabelNetAmount.Size = New System.Drawing.Size(100, 21)
        Me.LabelNetAmount.TabIndex = 7
        Me.LabelNetAmount.Text = "Net Amount"
        'TextBoxNetAmount
        Me.TextBoxNetAmount.Location = New System.Drawing.Point(120, 136)
        Me.TextBoxNetAmount.Name = "TextBoxNetAmount"
        Me.TextBoxNetAmount.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxNetAmount.TabIndex = 8
        Me.TextBoxNetAmount.ReadOnly = True
        'LabelClosedDate
        Me.LabelClosedDate.Location = New System.Drawing.Point(12, 167)
        Me.LabelClosedDate.Name = "LabelClosedDate"
        Me.LabelClosedDate.Size = New System.Drawing.Size(100, 21)
        Me.LabelClosedDate.TabIndex = 9
        Me.LabelClosedDate.Text = "Closed Date"
        'DateTimePickerClosedDate
        Me.DateTimePickerClosedDate.Location = New System.Drawing.Point(120, 164)
        Me.DateTimePickerClosedDate.Name = "DateTimePickerClosedDate"
        Me.DateTimePickerClosedDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerClosedDate.TabIndex = 10
        Me.DateTimePickerClosedDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        'FormSalesOrderCancellation
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.LabelSalesOrderNo)
        Me.Controls.Add(Me.txtSalesOrderNo)
        Me.Controls.Add(Me.LabelCustomer)
        Me.Controls.Add(Me.TextBoxCustomer)
        Me.Controls.Add(Me.LabelOrderDate)
        Me.Controls.Add(Me.TextBoxOrderDate)
        Me.Controls.Add(Me.LabelNetAmount)
        Me.Controls.Add(Me.TextBoxNetAmount)
        Me.Controls.Add(Me.LabelClosedDate)
        Me.Controls.Add(Me.DateTimePickerClosedDate)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormSalesOrderCancellation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Order Close"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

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
    Friend WithEvents LabelSalesOrderNo As System.Windows.Forms.Label
    Friend WithEvents txtSalesOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelOrderDate As System.Windows.Forms.Label
    Friend WithEvents TextBoxOrderDate As System.Windows.Forms.TextBox
    Friend WithEvents LabelNetAmount As System.Windows.Forms.Label
    Friend WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents LabelClosedDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerClosedDate As System.Windows.Forms.DateTimePicker
End Class
End Namespace
