Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProductDetailUpdate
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
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.LabelCategory = New System.Windows.Forms.Label()
        Me.TextBoxCategory = New System.Windows.Forms.TextBox()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.GridDetails = New System.Windows.Forms.DataGridView()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.ImageIndex = 6 : Me.ToolBarButton1.Name = "ToolBarButton1" : Me.ToolBarButton1.Tag = "Help" : Me.ToolBarButton1.Text = "S&how" : Me.ToolBarButton1.ToolTipText = "List the products (Alt+H)"
        Me.ToolBarButton2.ImageIndex = 3 : Me.ToolBarButton2.Name = "ToolBarButton2" : Me.ToolBarButton2.Tag = "Save" : Me.ToolBarButton2.Text = "&Save" : Me.ToolBarButton2.ToolTipText = "Save the changed rates (Alt+S)"
        Me.ToolBarButton3.ImageIndex = 4 : Me.ToolBarButton3.Name = "ToolBarButton3" : Me.ToolBarButton3.Tag = "Mode" : Me.ToolBarButton3.Text = "&Cancel"
        Me.ToolBarButton4.ImageIndex = 5 : Me.ToolBarButton4.Name = "ToolBarButton4" : Me.ToolBarButton4.Tag = "Exit" : Me.ToolBarButton4.Text = "E&xit"
        Me.LabelCategory.Location = New System.Drawing.Point(10, 55) : Me.LabelCategory.Name = "LabelCategory" : Me.LabelCategory.AutoSize = True : Me.LabelCategory.Text = "Category (F2)"
        Me.TextBoxCategory.Location = New System.Drawing.Point(100, 52) : Me.TextBoxCategory.Name = "TextBoxCategory" : Me.TextBoxCategory.Size = New System.Drawing.Size(200, 20) : Me.TextBoxCategory.TabIndex = 0
        Me.LabelDescription.Location = New System.Drawing.Point(320, 55) : Me.LabelDescription.Name = "LabelDescription" : Me.LabelDescription.AutoSize = True : Me.LabelDescription.Text = "Description"
        Me.TextBoxDescription.Location = New System.Drawing.Point(400, 52) : Me.TextBoxDescription.Name = "TextBoxDescription" : Me.TextBoxDescription.Size = New System.Drawing.Size(250, 20) : Me.TextBoxDescription.TabIndex = 1
        'GridDetails: the rates are edited in place
        Me.GridDetails.AllowUserToAddRows = False
        Me.GridDetails.AllowUserToDeleteRows = False
        Me.GridDetails.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridDetails.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDetails.Location = New System.Drawing.Point(10, 80)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.RowHeadersVisible = False
        Me.GridDetails.Size = New System.Drawing.Size(700, 370)
        Me.GridDetails.TabIndex = 2
        Me.GridDetails.Columns.Add("Product_Details_Id", "Id")
        Me.GridDetails.Columns.Add("ItemCode", "Item Code")
        Me.GridDetails.Columns.Add("Product_Details_Description", "Product")
        Me.GridDetails.Columns.Add("Purchase_Rate", "Purchase Rate")
        Me.GridDetails.Columns.Add("Sales_Rate", "Sales Rate")
        Me.GridDetails.Columns.Add("MRP_Rate", "MRP")
        Me.GridDetails.Columns("Product_Details_Id").Visible = False
        Me.GridDetails.Columns("ItemCode").ReadOnly = True
        Me.GridDetails.Columns("Product_Details_Description").ReadOnly = True
        Me.GridDetails.Columns("Product_Details_Description").Width = 300
        'FormProductDetailUpdate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 460)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.TextBoxDescription)
        Me.Controls.Add(Me.LabelDescription)
        Me.Controls.Add(Me.TextBoxCategory)
        Me.Controls.Add(Me.LabelCategory)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormProductDetailUpdate"
        Me.Text = "Product Price Update"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LabelCategory As System.Windows.Forms.Label
    Friend WithEvents TextBoxCategory As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As System.Windows.Forms.DataGridView
End Class
End Namespace
