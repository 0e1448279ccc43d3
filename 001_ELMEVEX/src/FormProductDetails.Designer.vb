Namespace ELMEVEX
Partial Class FormProductDetails
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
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
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelCode = New System.Windows.Forms.Label() : Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.lblItemCode = New System.Windows.Forms.Label() : Me.txtItemCode = New System.Windows.Forms.TextBox()
        Me.LabelDescription = New System.Windows.Forms.Label() : Me.TextboxDescription = New System.Windows.Forms.TextBox() : Me.LabelDescriptionError = New System.Windows.Forms.Label()
        Me.LabelCategory = New System.Windows.Forms.Label() : Me.TextBoxCategory = New System.Windows.Forms.TextBox() : Me.LabelCategoryError = New System.Windows.Forms.Label()
        Me.LabelBrand = New System.Windows.Forms.Label() : Me.TextBoxBrand = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label() : Me.LabelVATPer = New System.Windows.Forms.Label() : Me.CmbGST = New System.Windows.Forms.ComboBox()
        Me.LabelUOM = New System.Windows.Forms.Label() : Me.ComboBoxUOM = New System.Windows.Forms.ComboBox() : Me.LabelUOMError = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label() : Me.ComboBoxS_UOM = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label() : Me.txtCovrtQty = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label() : Me.txtCGST = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label() : Me.txtSGST = New System.Windows.Forms.TextBox()
        Me.LabelPurchaseRate = New System.Windows.Forms.Label() : Me.TextBoxPurchaseRate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label() : Me.TextBoxSalesRate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label() : Me.lblProcRate = New System.Windows.Forms.Label() : Me.txtProcessRate = New System.Windows.Forms.TextBox()
        Me.LabelOpenningBalance = New System.Windows.Forms.Label() : Me.TextBoxOpenningBalance = New System.Windows.Forms.TextBox()
        Me.LabelPurchaseQty = New System.Windows.Forms.Label() : Me.TextBoxPurchaseQty = New System.Windows.Forms.TextBox()
        Me.LabelSalesQty = New System.Windows.Forms.Label() : Me.TextBoxSalesQty = New System.Windows.Forms.TextBox()
        Me.LabelQtyOnHand = New System.Windows.Forms.Label() : Me.TextBoxQtyonHand = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label() : Me.TxtWarrantyYear = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label() : Me.TxtWarrntyMonths = New System.Windows.Forms.TextBox()
        Me.CheckBoxActive = New System.Windows.Forms.CheckBox() : Me.CheckBoxSerialNo = New System.Windows.Forms.CheckBox()
        Me.CheckGNL = New System.Windows.Forms.CheckBox() : Me.Chkboxservicetype = New System.Windows.Forms.CheckBox()
        Me.TextBoxHsnCode = New System.Windows.Forms.TextBox()
        Me.ListBoxSuggestions = New System.Windows.Forms.ListBox()
        Me.Textmrp = New System.Windows.Forms.TextBox()
        Me.PanelImage = New System.Windows.Forms.Panel()
        Me.PictureBoxlogo = New System.Windows.Forms.PictureBox()
        Me.ButtonLoadImage = New System.Windows.Forms.Button()
        Me.ButtonClearImage = New System.Windows.Forms.Button()
        Me.LabelFileName = New System.Windows.Forms.Label()
        Me.LabelFilePath = New System.Windows.Forms.Label()
        Me.LinkLabelNotFound = New System.Windows.Forms.LinkLabel()
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog()
        Me.PanelBody.SuspendLayout()
        Me.PanelImage.SuspendLayout()
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'tbrGeneral
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Wrappable = False
        Me.ToolBarButton1.ImageIndex = 0 : Me.ToolBarButton1.Name = "ToolBarButton1" : Me.ToolBarButton1.Tag = "Add" : Me.ToolBarButton1.Text = "&New"
        Me.ToolBarButton2.ImageIndex = 1 : Me.ToolBarButton2.Name = "ToolBarButton2" : Me.ToolBarButton2.Tag = "Edit" : Me.ToolBarButton2.Text = "&Edit"
        Me.ToolBarButton3.ImageIndex = 2 : Me.ToolBarButton3.Name = "ToolBarButton3" : Me.ToolBarButton3.Tag = "Delete" : Me.ToolBarButton3.Text = "&Delete"
        Me.ToolBarButton4.Name = "ToolBarButton4" : Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton5.ImageIndex = 3 : Me.ToolBarButton5.Name = "ToolBarButton5" : Me.ToolBarButton5.Tag = "Save" : Me.ToolBarButton5.Text = "&Save"
        Me.ToolBarButton6.ImageIndex = 4 : Me.ToolBarButton6.Name = "ToolBarButton6" : Me.ToolBarButton6.Tag = "Mode" : Me.ToolBarButton6.Text = "&Cancel"
        Me.ToolBarButton7.Name = "ToolBarButton7" : Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton8.ImageIndex = 5 : Me.ToolBarButton8.Name = "ToolBarButton8" : Me.ToolBarButton8.Tag = "Exit" : Me.ToolBarButton8.Text = "E&xit"
        Me.ToolBarButton9.ImageIndex = 6 : Me.ToolBarButton9.Name = "ToolBarButton9" : Me.ToolBarButton9.Tag = "Help" : Me.ToolBarButton9.Text = "Searc&h"
        Me.ToolBarButton10.ImageIndex = 9 : Me.ToolBarButton10.Name = "ToolBarButton10" : Me.ToolBarButton10.Tag = "Print" : Me.ToolBarButton10.Text = "&Print"
        Me.ToolBarButton11.ImageIndex = 9 : Me.ToolBarButton11.Name = "ToolBarButton11" : Me.ToolBarButton11.Tag = "Excel" : Me.ToolBarButton11.Text = "Excel-&W"
        'PanelBody: label at 10 and box at 110 (left column), label at 330 and box at 430 (right column), 26 apart
        Me.PanelBody.Location = New System.Drawing.Point(0, 44)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(560, 360)
        Me.PanelBody.TabIndex = 0
        Me.PanelBody.Controls.AddRange(New System.Windows.Forms.Control() {Me.ListBoxSuggestions, Me.LabelCode, Me.TextBoxCode, Me.lblItemCode, Me.txtItemCode, Me.LabelDescription, Me.TextboxDescription, Me.LabelDescriptionError, Me.LabelCategory, Me.TextBoxCategory, Me.LabelCategoryError, Me.LabelBrand, Me.TextBoxBrand, Me.Label9, Me.TextBoxHsnCode, Me.LabelVATPer, Me.CmbGST, Me.LabelUOM, Me.ComboBoxUOM, Me.LabelUOMError, Me.Label3, Me.ComboBoxS_UOM, Me.Label4, Me.txtCovrtQty, Me.Label7, Me.txtCGST, Me.Label8, Me.txtSGST, Me.LabelPurchaseRate, Me.TextBoxPurchaseRate, Me.Label5, Me.TextBoxSalesRate, Me.Label6, Me.Textmrp, Me.lblProcRate, Me.txtProcessRate, Me.LabelOpenningBalance, Me.TextBoxOpenningBalance, Me.LabelPurchaseQty, Me.TextBoxPurchaseQty, Me.LabelSalesQty, Me.TextBoxSalesQty, Me.LabelQtyOnHand, Me.TextBoxQtyonHand, Me.Label1, Me.TxtWarrantyYear, Me.Label2, Me.TxtWarrntyMonths, Me.CheckBoxActive, Me.CheckBoxSerialNo, Me.CheckGNL, Me.Chkboxservicetype})
        Me.LabelCode.Location = New System.Drawing.Point(10, 13) : Me.LabelCode.Name = "LabelCode" : Me.LabelCode.AutoSize = True : Me.LabelCode.Text = "Code"
        Me.TextBoxCode.Location = New System.Drawing.Point(110, 10) : Me.TextBoxCode.Name = "TextBoxCode" : Me.TextBoxCode.Size = New System.Drawing.Size(100, 20) : Me.TextBoxCode.ReadOnly = True : Me.TextBoxCode.TabStop = False
        Me.lblItemCode.Location = New System.Drawing.Point(330, 13) : Me.lblItemCode.Name = "lblItemCode" : Me.lblItemCode.AutoSize = True : Me.lblItemCode.Text = "Item Code"
        Me.txtItemCode.Location = New System.Drawing.Point(430, 10) : Me.txtItemCode.Name = "txtItemCode" : Me.txtItemCode.Size = New System.Drawing.Size(120, 20) : Me.txtItemCode.MaxLength = 50 : Me.txtItemCode.TabIndex = 1
        Me.LabelDescription.Location = New System.Drawing.Point(10, 39) : Me.LabelDescription.Name = "LabelDescription" : Me.LabelDescription.AutoSize = True : Me.LabelDescription.Text = "Description"
        Me.LabelDescriptionError.Location = New System.Drawing.Point(96, 36) : Me.LabelDescriptionError.Name = "LabelDescriptionError" : Me.LabelDescriptionError.Size = New System.Drawing.Size(12, 12) : Me.LabelDescriptionError.ForeColor = System.Drawing.Color.Red : Me.LabelDescriptionError.Text = "*"
        Me.TextboxDescription.Location = New System.Drawing.Point(110, 36) : Me.TextboxDescription.Name = "TextboxDescription" : Me.TextboxDescription.Size = New System.Drawing.Size(440, 20) : Me.TextboxDescription.MaxLength = 200 : Me.TextboxDescription.TabIndex = 2
        Me.LabelCategory.Location = New System.Drawing.Point(10, 65) : Me.LabelCategory.Name = "LabelCategory" : Me.LabelCategory.AutoSize = True : Me.LabelCategory.Text = "Category (F2)"
        Me.LabelCategoryError.Location = New System.Drawing.Point(96, 62) : Me.LabelCategoryError.Name = "LabelCategoryError" : Me.LabelCategoryError.Size = New System.Drawing.Size(12, 12) : Me.LabelCategoryError.ForeColor = System.Drawing.Color.Red : Me.LabelCategoryError.Text = "*"
        Me.TextBoxCategory.Location = New System.Drawing.Point(110, 62) : Me.TextBoxCategory.Name = "TextBoxCategory" : Me.TextBoxCategory.Size = New System.Drawing.Size(200, 20) : Me.TextBoxCategory.TabIndex = 3
        Me.LabelBrand.Location = New System.Drawing.Point(330, 65) : Me.LabelBrand.Name = "LabelBrand" : Me.LabelBrand.AutoSize = True : Me.LabelBrand.Text = "Brand (F2)"
        Me.TextBoxBrand.Location = New System.Drawing.Point(430, 62) : Me.TextBoxBrand.Name = "TextBoxBrand" : Me.TextBoxBrand.Size = New System.Drawing.Size(120, 20) : Me.TextBoxBrand.TabIndex = 4
        Me.Label9.Location = New System.Drawing.Point(10, 91) : Me.Label9.Name = "Label9" : Me.Label9.AutoSize = True : Me.Label9.Text = "HSN Code"
        Me.TextBoxHsnCode.Location = New System.Drawing.Point(110, 88) : Me.TextBoxHsnCode.Name = "TextBoxHsnCode" : Me.TextBoxHsnCode.Size = New System.Drawing.Size(200, 20) : Me.TextBoxHsnCode.MaxLength = 20 : Me.TextBoxHsnCode.TabIndex = 5
        Me.ListBoxSuggestions.Location = New System.Drawing.Point(110, 110) : Me.ListBoxSuggestions.Name = "ListBoxSuggestions" : Me.ListBoxSuggestions.Size = New System.Drawing.Size(200, 95) : Me.ListBoxSuggestions.Visible = False
        Me.LabelVATPer.Location = New System.Drawing.Point(330, 91) : Me.LabelVATPer.Name = "LabelVATPer" : Me.LabelVATPer.AutoSize = True : Me.LabelVATPer.Text = "GST"
        Me.CmbGST.Location = New System.Drawing.Point(430, 88) : Me.CmbGST.Name = "CmbGST" : Me.CmbGST.Size = New System.Drawing.Size(120, 21) : Me.CmbGST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.CmbGST.TabIndex = 6
        Me.LabelUOM.Location = New System.Drawing.Point(10, 117) : Me.LabelUOM.Name = "LabelUOM" : Me.LabelUOM.AutoSize = True : Me.LabelUOM.Text = "UOM"
        Me.LabelUOMError.Location = New System.Drawing.Point(96, 114) : Me.LabelUOMError.Name = "LabelUOMError" : Me.LabelUOMError.Size = New System.Drawing.Size(12, 12) : Me.LabelUOMError.ForeColor = System.Drawing.Color.Red : Me.LabelUOMError.Text = "*"
        Me.ComboBoxUOM.Location = New System.Drawing.Point(110, 114) : Me.ComboBoxUOM.Name = "ComboBoxUOM" : Me.ComboBoxUOM.Size = New System.Drawing.Size(200, 21) : Me.ComboBoxUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.ComboBoxUOM.TabIndex = 7
        Me.Label3.Location = New System.Drawing.Point(330, 117) : Me.Label3.Name = "Label3" : Me.Label3.AutoSize = True : Me.Label3.Text = "Second UOM"
        Me.ComboBoxS_UOM.Location = New System.Drawing.Point(430, 114) : Me.ComboBoxS_UOM.Name = "ComboBoxS_UOM" : Me.ComboBoxS_UOM.Size = New System.Drawing.Size(120, 21) : Me.ComboBoxS_UOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList : Me.ComboBoxS_UOM.TabIndex = 8
        Me.Label4.Location = New System.Drawing.Point(10, 143) : Me.Label4.Name = "Label4" : Me.Label4.AutoSize = True : Me.Label4.Text = "Conversion Qty"
        Me.txtCovrtQty.Location = New System.Drawing.Point(110, 140) : Me.txtCovrtQty.Name = "txtCovrtQty" : Me.txtCovrtQty.Size = New System.Drawing.Size(100, 20) : Me.txtCovrtQty.TabIndex = 9
        Me.Label7.Location = New System.Drawing.Point(330, 143) : Me.Label7.Name = "Label7" : Me.Label7.AutoSize = True : Me.Label7.Text = "CGST %"
        Me.txtCGST.Location = New System.Drawing.Point(430, 140) : Me.txtCGST.Name = "txtCGST" : Me.txtCGST.Size = New System.Drawing.Size(120, 20) : Me.txtCGST.TabIndex = 10
        Me.LabelPurchaseRate.Location = New System.Drawing.Point(10, 169) : Me.LabelPurchaseRate.Name = "LabelPurchaseRate" : Me.LabelPurchaseRate.AutoSize = True : Me.LabelPurchaseRate.Text = "Purchase Rate"
        Me.TextBoxPurchaseRate.Location = New System.Drawing.Point(110, 166) : Me.TextBoxPurchaseRate.Name = "TextBoxPurchaseRate" : Me.TextBoxPurchaseRate.Size = New System.Drawing.Size(100, 20) : Me.TextBoxPurchaseRate.TabIndex = 11
        Me.Label8.Location = New System.Drawing.Point(330, 169) : Me.Label8.Name = "Label8" : Me.Label8.AutoSize = True : Me.Label8.Text = "SGST %"
        Me.txtSGST.Location = New System.Drawing.Point(430, 166) : Me.txtSGST.Name = "txtSGST" : Me.txtSGST.Size = New System.Drawing.Size(120, 20) : Me.txtSGST.TabIndex = 12
        Me.Label5.Location = New System.Drawing.Point(10, 195) : Me.Label5.Name = "Label5" : Me.Label5.AutoSize = True : Me.Label5.Text = "Sales Rate"
        Me.TextBoxSalesRate.Location = New System.Drawing.Point(110, 192) : Me.TextBoxSalesRate.Name = "TextBoxSalesRate" : Me.TextBoxSalesRate.Size = New System.Drawing.Size(100, 20) : Me.TextBoxSalesRate.TabIndex = 13
        Me.LabelOpenningBalance.Location = New System.Drawing.Point(330, 195) : Me.LabelOpenningBalance.Name = "LabelOpenningBalance" : Me.LabelOpenningBalance.AutoSize = True : Me.LabelOpenningBalance.Text = "Opening Balance"
        Me.TextBoxOpenningBalance.Location = New System.Drawing.Point(430, 192) : Me.TextBoxOpenningBalance.Name = "TextBoxOpenningBalance" : Me.TextBoxOpenningBalance.Size = New System.Drawing.Size(120, 20) : Me.TextBoxOpenningBalance.TabIndex = 14
        Me.Label6.Location = New System.Drawing.Point(10, 221) : Me.Label6.Name = "Label6" : Me.Label6.AutoSize = True : Me.Label6.Text = "MRP"
        Me.Textmrp.Location = New System.Drawing.Point(110, 218) : Me.Textmrp.Name = "Textmrp" : Me.Textmrp.Size = New System.Drawing.Size(100, 20) : Me.Textmrp.TabIndex = 15 : Me.Textmrp.Text = "0.00" : Me.Textmrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LabelPurchaseQty.Location = New System.Drawing.Point(330, 221) : Me.LabelPurchaseQty.Name = "LabelPurchaseQty" : Me.LabelPurchaseQty.AutoSize = True : Me.LabelPurchaseQty.Text = "Purchase Qty"
        Me.TextBoxPurchaseQty.Location = New System.Drawing.Point(430, 218) : Me.TextBoxPurchaseQty.Name = "TextBoxPurchaseQty" : Me.TextBoxPurchaseQty.Size = New System.Drawing.Size(120, 20) : Me.TextBoxPurchaseQty.ReadOnly = True : Me.TextBoxPurchaseQty.TabStop = False
        Me.lblProcRate.Location = New System.Drawing.Point(10, 247) : Me.lblProcRate.Name = "lblProcRate" : Me.lblProcRate.AutoSize = True : Me.lblProcRate.Text = "Process Rate"
        Me.txtProcessRate.Location = New System.Drawing.Point(110, 244) : Me.txtProcessRate.Name = "txtProcessRate" : Me.txtProcessRate.Size = New System.Drawing.Size(100, 20) : Me.txtProcessRate.TabIndex = 16
        Me.LabelSalesQty.Location = New System.Drawing.Point(330, 247) : Me.LabelSalesQty.Name = "LabelSalesQty" : Me.LabelSalesQty.AutoSize = True : Me.LabelSalesQty.Text = "Sales Qty"
        Me.TextBoxSalesQty.Location = New System.Drawing.Point(430, 244) : Me.TextBoxSalesQty.Name = "TextBoxSalesQty" : Me.TextBoxSalesQty.Size = New System.Drawing.Size(120, 20) : Me.TextBoxSalesQty.ReadOnly = True : Me.TextBoxSalesQty.TabStop = False
        Me.Label1.Location = New System.Drawing.Point(10, 273) : Me.Label1.Name = "Label1" : Me.Label1.AutoSize = True : Me.Label1.Text = "Warranty Years"
        Me.TxtWarrantyYear.Location = New System.Drawing.Point(110, 270) : Me.TxtWarrantyYear.Name = "TxtWarrantyYear" : Me.TxtWarrantyYear.Size = New System.Drawing.Size(40, 20) : Me.TxtWarrantyYear.TabIndex = 17
        Me.Label2.Location = New System.Drawing.Point(155, 273) : Me.Label2.Name = "Label2" : Me.Label2.AutoSize = True : Me.Label2.Text = "Months"
        Me.TxtWarrntyMonths.Location = New System.Drawing.Point(210, 270) : Me.TxtWarrntyMonths.Name = "TxtWarrntyMonths" : Me.TxtWarrntyMonths.Size = New System.Drawing.Size(40, 20) : Me.TxtWarrntyMonths.TabIndex = 18
        Me.LabelQtyOnHand.Location = New System.Drawing.Point(330, 273) : Me.LabelQtyOnHand.Name = "LabelQtyOnHand" : Me.LabelQtyOnHand.AutoSize = True : Me.LabelQtyOnHand.Text = "Qty On Hand"
        Me.TextBoxQtyonHand.Location = New System.Drawing.Point(430, 270) : Me.TextBoxQtyonHand.Name = "TextBoxQtyonHand" : Me.TextBoxQtyonHand.Size = New System.Drawing.Size(120, 20) : Me.TextBoxQtyonHand.ReadOnly = True : Me.TextBoxQtyonHand.TabStop = False
        Me.CheckBoxActive.Location = New System.Drawing.Point(110, 300) : Me.CheckBoxActive.Name = "CheckBoxActive" : Me.CheckBoxActive.AutoSize = True : Me.CheckBoxActive.Text = "Active" : Me.CheckBoxActive.TabIndex = 19
        Me.CheckBoxSerialNo.Location = New System.Drawing.Point(200, 300) : Me.CheckBoxSerialNo.Name = "CheckBoxSerialNo" : Me.CheckBoxSerialNo.AutoSize = True : Me.CheckBoxSerialNo.Text = "Serial No" : Me.CheckBoxSerialNo.TabIndex = 20
        Me.CheckGNL.Location = New System.Drawing.Point(300, 300) : Me.CheckGNL.Name = "CheckGNL" : Me.CheckGNL.AutoSize = True : Me.CheckGNL.Text = "General" : Me.CheckGNL.TabIndex = 21
        Me.Chkboxservicetype.Location = New System.Drawing.Point(400, 300) : Me.Chkboxservicetype.Name = "Chkboxservicetype" : Me.Chkboxservicetype.AutoSize = True : Me.Chkboxservicetype.Text = "Service" : Me.Chkboxservicetype.TabIndex = 22
        'PanelImage
        Me.PanelImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelImage.Controls.Add(Me.PictureBoxlogo)
        Me.PanelImage.Controls.Add(Me.ButtonLoadImage)
        Me.PanelImage.Controls.Add(Me.ButtonClearImage)
        Me.PanelImage.Controls.Add(Me.LabelFileName)
        Me.PanelImage.Controls.Add(Me.LabelFilePath)
        Me.PanelImage.Controls.Add(Me.LinkLabelNotFound)
        Me.PanelImage.Location = New System.Drawing.Point(570, 54)
        Me.PanelImage.Name = "PanelImage"
        Me.PanelImage.Size = New System.Drawing.Size(230, 270)
        Me.PanelImage.TabIndex = 3
        'PictureBoxlogo
        Me.PictureBoxlogo.Location = New System.Drawing.Point(10, 10)
        Me.PictureBoxlogo.Name = "PictureBoxlogo"
        Me.PictureBoxlogo.Size = New System.Drawing.Size(200, 150)
        Me.PictureBoxlogo.TabStop = False
        'LinkLabelNotFound
        Me.LinkLabelNotFound.Location = New System.Drawing.Point(60, 75)
        Me.LinkLabelNotFound.Name = "LinkLabelNotFound"
        Me.LinkLabelNotFound.Size = New System.Drawing.Size(100, 18)
        Me.LinkLabelNotFound.TabStop = True
        Me.LinkLabelNotFound.Text = "Image not found"
        'ButtonLoadImage
        Me.ButtonLoadImage.Location = New System.Drawing.Point(10, 170)
        Me.ButtonLoadImage.Name = "ButtonLoadImage"
        Me.ButtonLoadImage.Size = New System.Drawing.Size(95, 25)
        Me.ButtonLoadImage.TabIndex = 0
        Me.ButtonLoadImage.Text = "Load Image"
        'ButtonClearImage
        Me.ButtonClearImage.Enabled = False
        Me.ButtonClearImage.Location = New System.Drawing.Point(115, 170)
        Me.ButtonClearImage.Name = "ButtonClearImage"
        Me.ButtonClearImage.Size = New System.Drawing.Size(95, 25)
        Me.ButtonClearImage.TabIndex = 1
        Me.ButtonClearImage.Text = "Clear Image"
        'LabelFileName
        Me.LabelFileName.Location = New System.Drawing.Point(10, 205)
        Me.LabelFileName.Name = "LabelFileName"
        Me.LabelFileName.Size = New System.Drawing.Size(200, 18)
        'LabelFilePath
        Me.LabelFilePath.Location = New System.Drawing.Point(10, 228)
        Me.LabelFilePath.Name = "LabelFilePath"
        Me.LabelFilePath.Size = New System.Drawing.Size(200, 32)
        'FormProductDetails
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 410)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelImage)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormProductDetails"
        Me.Text = "Product Details"
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.PanelImage.ResumeLayout(False)
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
