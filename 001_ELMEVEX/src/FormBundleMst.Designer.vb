Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBundleMst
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
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.GroupBoxBundle = New System.Windows.Forms.GroupBox
        Me.LabelBundleNo = New System.Windows.Forms.Label
        Me.TextBoxBundleNo = New System.Windows.Forms.TextBox
        Me.LabelBundleDate = New System.Windows.Forms.Label
        Me.DateTimePickerBundleDate = New System.Windows.Forms.DateTimePicker
        Me.LabelBundleName = New System.Windows.Forms.Label
        Me.TextBoxBundleName = New System.Windows.Forms.TextBox
        Me.LabelRemarks = New System.Windows.Forms.Label
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox
        Me.LabelProduct = New System.Windows.Forms.Label
        Me.TextBoxProduct = New System.Windows.Forms.TextBox
        Me.LabelQty = New System.Windows.Forms.Label
        Me.TextBoxQty = New System.Windows.Forms.TextBox
        Me.LabelRate = New System.Windows.Forms.Label
        Me.TextBoxRate = New System.Windows.Forms.TextBox
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.DataGridViewProducts = New System.Windows.Forms.DataGridView
        Me.LabelTotal = New System.Windows.Forms.Label
        Me.TextBoxTotal = New System.Windows.Forms.TextBox
        Me.LabelDiscount = New System.Windows.Forms.Label
        Me.TextBoxDiscount = New System.Windows.Forms.TextBox
        Me.LabelNet = New System.Windows.Forms.Label
        Me.TextBoxNet = New System.Windows.Forms.TextBox
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxBundle.SuspendLayout()
        CType(Me.DataGridViewProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.Button2)
        Me.PanelHeader.Controls.Add(Me.Button3)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(560, 45)
        Me.PanelHeader.TabIndex = 2
        Me.PanelHeader.TabStop = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(500, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 122
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(529, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 121
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(400, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(130, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Bundle Master"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(558, 41)
        Me.tbrGeneral.TabIndex = 3
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record(Alt+N)"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record(Alt+E)"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record(Alt+D)"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton5.ToolTipText = "Save Record(Alt+S)"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action(Alt+C)"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form(Alt+X)"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton9.ToolTipText = "Search A Record(Alt+H)"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview (Alt+P)"
        Me.ToolBarButton10.Visible = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxBundle)
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(560, 330)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxBundle
        '
        Me.GroupBoxBundle.Controls.Add(Me.LabelBundleNo)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxBundleNo)
        Me.GroupBoxBundle.Controls.Add(Me.LabelBundleDate)
        Me.GroupBoxBundle.Controls.Add(Me.DateTimePickerBundleDate)
        Me.GroupBoxBundle.Controls.Add(Me.LabelBundleName)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxBundleName)
        Me.GroupBoxBundle.Controls.Add(Me.LabelRemarks)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxRemarks)
        Me.GroupBoxBundle.Controls.Add(Me.LabelProduct)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxProduct)
        Me.GroupBoxBundle.Controls.Add(Me.LabelQty)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxQty)
        Me.GroupBoxBundle.Controls.Add(Me.LabelRate)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxRate)
        Me.GroupBoxBundle.Controls.Add(Me.ButtonAdd)
        Me.GroupBoxBundle.Controls.Add(Me.DataGridViewProducts)
        Me.GroupBoxBundle.Controls.Add(Me.LabelTotal)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxTotal)
        Me.GroupBoxBundle.Controls.Add(Me.LabelDiscount)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxDiscount)
        Me.GroupBoxBundle.Controls.Add(Me.LabelNet)
        Me.GroupBoxBundle.Controls.Add(Me.TextBoxNet)
        Me.GroupBoxBundle.Location = New System.Drawing.Point(7, 4)
        Me.GroupBoxBundle.Name = "GroupBoxBundle"
        Me.GroupBoxBundle.Size = New System.Drawing.Size(540, 318)
        Me.GroupBoxBundle.TabIndex = 0
        Me.GroupBoxBundle.TabStop = False
        '
        'LabelBundleNo
        '
        Me.LabelBundleNo.AutoSize = True
        Me.LabelBundleNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBundleNo.Location = New System.Drawing.Point(8, 20)
        Me.LabelBundleNo.Name = "LabelBundleNo"
        Me.LabelBundleNo.Size = New System.Drawing.Size(85, 15)
        Me.LabelBundleNo.TabIndex = 0
        Me.LabelBundleNo.Text = "Bundle No"
        '
        'TextBoxBundleNo
        '
        Me.TextBoxBundleNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBundleNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBundleNo.Location = New System.Drawing.Point(110, 16)
        Me.TextBoxBundleNo.ReadOnly = True
        Me.TextBoxBundleNo.TabStop = False
        Me.TextBoxBundleNo.Name = "TextBoxBundleNo"
        Me.TextBoxBundleNo.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxBundleNo.TabIndex = 1
        '
        'LabelBundleDate
        '
        Me.LabelBundleDate.AutoSize = True
        Me.LabelBundleDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBundleDate.Location = New System.Drawing.Point(300, 20)
        Me.LabelBundleDate.Name = "LabelBundleDate"
        Me.LabelBundleDate.Size = New System.Drawing.Size(40, 15)
        Me.LabelBundleDate.TabIndex = 0
        Me.LabelBundleDate.Text = "Date"
        '
        'DateTimePickerBundleDate
        '
        Me.DateTimePickerBundleDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerBundleDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerBundleDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBundleDate.Location = New System.Drawing.Point(345, 16)
        Me.DateTimePickerBundleDate.Name = "DateTimePickerBundleDate"
        Me.DateTimePickerBundleDate.Size = New System.Drawing.Size(110, 21)
        Me.DateTimePickerBundleDate.TabIndex = 2
        '
        'LabelBundleName
        '
        Me.LabelBundleName.AutoSize = True
        Me.LabelBundleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBundleName.Location = New System.Drawing.Point(8, 45)
        Me.LabelBundleName.Name = "LabelBundleName"
        Me.LabelBundleName.Size = New System.Drawing.Size(100, 15)
        Me.LabelBundleName.TabIndex = 0
        Me.LabelBundleName.Text = "Bundle Name (F2)"
        '
        'TextBoxBundleName
        '
        Me.TextBoxBundleName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBundleName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBundleName.Location = New System.Drawing.Point(110, 41)
        Me.TextBoxBundleName.MaxLength = 100
        Me.TextBoxBundleName.Name = "TextBoxBundleName"
        Me.TextBoxBundleName.Size = New System.Drawing.Size(345, 21)
        Me.TextBoxBundleName.TabIndex = 3
        '
        'LabelRemarks
        '
        Me.LabelRemarks.AutoSize = True
        Me.LabelRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRemarks.Location = New System.Drawing.Point(8, 70)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(85, 15)
        Me.LabelRemarks.TabIndex = 0
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRemarks.Location = New System.Drawing.Point(110, 66)
        Me.TextBoxRemarks.MaxLength = 200
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(345, 21)
        Me.TextBoxRemarks.TabIndex = 4
        '
        'LabelProduct
        '
        Me.LabelProduct.AutoSize = True
        Me.LabelProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProduct.Location = New System.Drawing.Point(8, 100)
        Me.LabelProduct.Name = "LabelProduct"
        Me.LabelProduct.Size = New System.Drawing.Size(100, 15)
        Me.LabelProduct.TabIndex = 0
        Me.LabelProduct.Text = "Product (F2)"
        '
        'TextBoxProduct
        '
        Me.TextBoxProduct.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxProduct.Location = New System.Drawing.Point(110, 96)
        Me.TextBoxProduct.Name = "TextBoxProduct"
        Me.TextBoxProduct.Size = New System.Drawing.Size(180, 21)
        Me.TextBoxProduct.TabIndex = 5
        '
        'LabelQty
        '
        Me.LabelQty.AutoSize = True
        Me.LabelQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelQty.Location = New System.Drawing.Point(295, 100)
        Me.LabelQty.Name = "LabelQty"
        Me.LabelQty.Size = New System.Drawing.Size(30, 15)
        Me.LabelQty.TabIndex = 0
        Me.LabelQty.Text = "Qty"
        '
        'TextBoxQty
        '
        Me.TextBoxQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxQty.Location = New System.Drawing.Point(325, 96)
        Me.TextBoxQty.Name = "TextBoxQty"
        Me.TextBoxQty.Size = New System.Drawing.Size(50, 21)
        Me.TextBoxQty.TabIndex = 6
        '
        'LabelRate
        '
        Me.LabelRate.AutoSize = True
        Me.LabelRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRate.Location = New System.Drawing.Point(380, 100)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(35, 15)
        Me.LabelRate.TabIndex = 0
        Me.LabelRate.Text = "Rate"
        '
        'TextBoxRate
        '
        Me.TextBoxRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRate.Location = New System.Drawing.Point(415, 96)
        Me.TextBoxRate.Name = "TextBoxRate"
        Me.TextBoxRate.Size = New System.Drawing.Size(60, 21)
        Me.TextBoxRate.TabIndex = 7
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAdd.Location = New System.Drawing.Point(480, 95)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(50, 23)
        Me.ButtonAdd.TabIndex = 8
        Me.ButtonAdd.Text = "Add"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        '
        'DataGridViewProducts
        '
        Me.DataGridViewProducts.AllowUserToAddRows = False
        Me.DataGridViewProducts.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewProducts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewProducts.Location = New System.Drawing.Point(8, 125)
        Me.DataGridViewProducts.Name = "DataGridViewProducts"
        Me.DataGridViewProducts.ReadOnly = True
        Me.DataGridViewProducts.RowHeadersWidth = 25
        Me.DataGridViewProducts.Size = New System.Drawing.Size(522, 150)
        Me.DataGridViewProducts.TabIndex = 9
        '
        'LabelTotal
        '
        Me.LabelTotal.AutoSize = True
        Me.LabelTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotal.Location = New System.Drawing.Point(8, 289)
        Me.LabelTotal.Name = "LabelTotal"
        Me.LabelTotal.Size = New System.Drawing.Size(40, 15)
        Me.LabelTotal.TabIndex = 0
        Me.LabelTotal.Text = "Total"
        '
        'TextBoxTotal
        '
        Me.TextBoxTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotal.Location = New System.Drawing.Point(55, 285)
        Me.TextBoxTotal.ReadOnly = True
        Me.TextBoxTotal.TabStop = False
        Me.TextBoxTotal.Name = "TextBoxTotal"
        Me.TextBoxTotal.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxTotal.TabIndex = 10
        '
        'LabelDiscount
        '
        Me.LabelDiscount.AutoSize = True
        Me.LabelDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDiscount.Location = New System.Drawing.Point(185, 289)
        Me.LabelDiscount.Name = "LabelDiscount"
        Me.LabelDiscount.Size = New System.Drawing.Size(60, 15)
        Me.LabelDiscount.TabIndex = 0
        Me.LabelDiscount.Text = "Discount"
        '
        'TextBoxDiscount
        '
        Me.TextBoxDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDiscount.Location = New System.Drawing.Point(250, 285)
        Me.TextBoxDiscount.MaxLength = 15
        Me.TextBoxDiscount.Name = "TextBoxDiscount"
        Me.TextBoxDiscount.Size = New System.Drawing.Size(90, 21)
        Me.TextBoxDiscount.TabIndex = 11
        '
        'LabelNet
        '
        Me.LabelNet.AutoSize = True
        Me.LabelNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNet.Location = New System.Drawing.Point(355, 289)
        Me.LabelNet.Name = "LabelNet"
        Me.LabelNet.Size = New System.Drawing.Size(75, 15)
        Me.LabelNet.TabIndex = 0
        Me.LabelNet.Text = "Net Amount"
        '
        'TextBoxNet
        '
        Me.TextBoxNet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxNet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxNet.Location = New System.Drawing.Point(430, 285)
        Me.TextBoxNet.ReadOnly = True
        Me.TextBoxNet.TabStop = False
        Me.TextBoxNet.Name = "TextBoxNet"
        Me.TextBoxNet.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxNet.TabIndex = 12
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 373)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(560, 45)
        Me.panelFooter.TabIndex = 0
        '
        'FormBundleMst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(561, 417)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormBundleMst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bundle Master"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxBundle.ResumeLayout(False)
        Me.GroupBoxBundle.PerformLayout()
        CType(Me.DataGridViewProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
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
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxBundle As System.Windows.Forms.GroupBox
    Friend WithEvents LabelBundleNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxBundleNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelBundleDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerBundleDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelBundleName As System.Windows.Forms.Label
    Friend WithEvents TextBoxBundleName As System.Windows.Forms.TextBox
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelProduct As System.Windows.Forms.Label
    Friend WithEvents TextBoxProduct As System.Windows.Forms.TextBox
    Friend WithEvents LabelQty As System.Windows.Forms.Label
    Friend WithEvents TextBoxQty As System.Windows.Forms.TextBox
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents TextBoxRate As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents DataGridViewProducts As System.Windows.Forms.DataGridView
    Friend WithEvents LabelTotal As System.Windows.Forms.Label
    Friend WithEvents TextBoxTotal As System.Windows.Forms.TextBox
    Friend WithEvents LabelDiscount As System.Windows.Forms.Label
    Friend WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Friend WithEvents LabelNet As System.Windows.Forms.Label
    Friend WithEvents TextBoxNet As System.Windows.Forms.TextBox
End Class
End Namespace
