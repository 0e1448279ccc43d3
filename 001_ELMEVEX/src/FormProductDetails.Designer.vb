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
        'TextBoxHsnCode
        Me.TextBoxHsnCode.Location = New System.Drawing.Point(12, 60)
        Me.TextBoxHsnCode.Name = "TextBoxHsnCode"
        Me.TextBoxHsnCode.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxHsnCode.TabIndex = 0
        'ListBoxSuggestions
        Me.ListBoxSuggestions.Location = New System.Drawing.Point(12, 82)
        Me.ListBoxSuggestions.Name = "ListBoxSuggestions"
        Me.ListBoxSuggestions.Size = New System.Drawing.Size(150, 95)
        Me.ListBoxSuggestions.TabIndex = 1
        Me.ListBoxSuggestions.Visible = False
        'Textmrp
        Me.Textmrp.Location = New System.Drawing.Point(180, 60)
        Me.Textmrp.Name = "Textmrp"
        Me.Textmrp.Size = New System.Drawing.Size(100, 20)
        Me.Textmrp.TabIndex = 2
        Me.Textmrp.Text = "0.00"
        Me.Textmrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'PanelImage
        Me.PanelImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelImage.Controls.Add(Me.PictureBoxlogo)
        Me.PanelImage.Controls.Add(Me.ButtonLoadImage)
        Me.PanelImage.Controls.Add(Me.ButtonClearImage)
        Me.PanelImage.Controls.Add(Me.LabelFileName)
        Me.PanelImage.Controls.Add(Me.LabelFilePath)
        Me.PanelImage.Controls.Add(Me.LinkLabelNotFound)
        Me.PanelImage.Location = New System.Drawing.Point(300, 60)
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
        Me.ClientSize = New System.Drawing.Size(545, 345)
        Me.Controls.Add(Me.ListBoxSuggestions)
        Me.Controls.Add(Me.TextBoxHsnCode)
        Me.Controls.Add(Me.Textmrp)
        Me.Controls.Add(Me.PanelImage)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "FormProductDetails"
        Me.Text = "Product Details"
        Me.PanelImage.ResumeLayout(False)
        CType(Me.PictureBoxlogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
