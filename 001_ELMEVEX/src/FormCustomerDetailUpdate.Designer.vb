Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCustomerDetailUpdate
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
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.LabelName = New System.Windows.Forms.Label
        Me.TextBoxName = New System.Windows.Forms.TextBox
        Me.GridDetails = New System.Windows.Forms.DataGridView
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Controls.Add(Me.tbrGeneral)
        Me.PanelHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(900, 45)
        Me.PanelHeader.TabIndex = 1
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(720, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Ledger List Detail"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.AutoSize = False
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(300, 41)
        Me.tbrGeneral.TabIndex = 2
        Me.tbrGeneral.Wrappable = False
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
        Me.ToolBarButton9.ToolTipText = "List the Ledgers whose Name starts with the given text(Alt+H)"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.Controls.Add(Me.LabelName)
        Me.PanelBody.Controls.Add(Me.TextBoxName)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(900, 34)
        Me.PanelBody.TabIndex = 3
        '
        'LabelName
        '
        Me.LabelName.AutoSize = True
        Me.LabelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelName.Location = New System.Drawing.Point(8, 9)
        Me.LabelName.Name = "LabelName"
        Me.LabelName.TabIndex = 0
        Me.LabelName.Text = "Ledger"
        '
        'TextBoxName
        '
        Me.TextBoxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxName.Location = New System.Drawing.Point(70, 6)
        Me.TextBoxName.MaxLength = 100
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(300, 21)
        Me.TextBoxName.TabIndex = 1
        '
        'GridDetails
        '
        Me.GridDetails.AllowUserToAddRows = False
        Me.GridDetails.AllowUserToDeleteRows = False
        Me.GridDetails.BackgroundColor = System.Drawing.Color.White
        Me.GridDetails.DefaultCellStyle.DataSourceNullValue = ""
        Me.GridDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.TabIndex = 0
        '
        'FormCustomerDetailUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(900, 500)
        Me.Controls.Add(Me.GridDetails)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.Name = "FormCustomerDetailUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger List Detail"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelName As System.Windows.Forms.Label
    Friend WithEvents TextBoxName As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As System.Windows.Forms.DataGridView
End Class
End Namespace
