Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFinancialyearUpdate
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
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.GroupBoxCategory = New System.Windows.Forms.GroupBox()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.CloseButton = New CloseButton.CloseButton()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.cboFinyear = New System.Windows.Forms.ComboBox()
        Me.LabelFinYear = New System.Windows.Forms.Label()
        Me.panelFooter.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxCategory.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.ButtonSave)
        Me.panelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelFooter.Location = New System.Drawing.Point(0, 100)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(262, 39)
        Me.panelFooter.TabIndex = 0
        '
        'ButtonSave
        '
        Me.ButtonSave.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonSave.ForeColor = System.Drawing.Color.Black
        Me.ButtonSave.Location = New System.Drawing.Point(65, 6)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(124, 28)
        Me.ButtonSave.TabIndex = 0
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxCategory)
        Me.PanelBody.Location = New System.Drawing.Point(0, 46)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(262, 51)
        Me.PanelBody.TabIndex = 0
        '
        'GroupBoxCategory
        '
        Me.GroupBoxCategory.Controls.Add(Me.cboFinyear)
        Me.GroupBoxCategory.Controls.Add(Me.LabelFinYear)
        Me.GroupBoxCategory.Location = New System.Drawing.Point(6, -3)
        Me.GroupBoxCategory.Name = "GroupBoxCategory"
        Me.GroupBoxCategory.Size = New System.Drawing.Size(251, 52)
        Me.GroupBoxCategory.TabIndex = 0
        Me.GroupBoxCategory.TabStop = False
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.lblMinimize)
        Me.PanelHeader.Controls.Add(Me.CloseButton)
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(262, 40)
        Me.PanelHeader.TabIndex = 0
        Me.PanelHeader.TabStop = True
        '
        'lblMinimize
        '
        Me.lblMinimize.AutoSize = True
        Me.lblMinimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMinimize.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimize.ForeColor = System.Drawing.Color.Aqua
        Me.lblMinimize.Location = New System.Drawing.Point(563, -11)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(29, 39)
        Me.lblMinimize.TabIndex = 4
        Me.lblMinimize.Text = "-"
        Me.lblMinimize.Visible = False
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseButton.Location = New System.Drawing.Point(593, 0)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.TabStop = False
        Me.CloseButton.Visible = False
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(35, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(165, 25)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Fiscal Year Update"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboFinyear
        '
        Me.cboFinyear.AutoCompleteCustomSource.AddRange(New String() {"2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030", "2031", "2032", "2033", "2034", "2035", "2036", "2037", "2038", "2039", "2040"})
        Me.cboFinyear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFinyear.Items.AddRange(New Object() {"2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030", "2031", "2032", "2033", "2034", "2035", "2036", "2037", "2038", "2039", "2040"})
        Me.cboFinyear.Location = New System.Drawing.Point(96, 14)
        Me.cboFinyear.Name = "cboFinyear"
        Me.cboFinyear.Size = New System.Drawing.Size(87, 23)
        Me.cboFinyear.TabIndex = 51
        '
        'LabelFinYear
        '
        Me.LabelFinYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFinYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelFinYear.Location = New System.Drawing.Point(9, 16)
        Me.LabelFinYear.Name = "LabelFinYear"
        Me.LabelFinYear.Size = New System.Drawing.Size(74, 16)
        Me.LabelFinYear.TabIndex = 52
        Me.LabelFinYear.Text = "Fiscal Year"
        '
        'FormFinancialyearUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(262, 139)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(1000, 1000)
        Me.Name = "FormFinancialyearUpdate"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fiscal Year Update"
        Me.panelFooter.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxCategory.ResumeLayout(False)
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCategory As System.Windows.Forms.GroupBox
    Friend WithEvents CloseButton As CloseButton.CloseButton
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents cboFinyear As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFinYear As System.Windows.Forms.Label

End Class
End Namespace
