Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDeleteHistory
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
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.LabelScreen = New System.Windows.Forms.Label()
        Me.ComboBoxScreen = New System.Windows.Forms.ComboBox()
        Me.ButtonShow = New System.Windows.Forms.Button()
        Me.GridDetails = New System.Windows.Forms.DataGridView()
        Me.LabelTransNo = New System.Windows.Forms.Label()
        Me.TextBoxTransNo = New System.Windows.Forms.TextBox()
        Me.ButtonDelete = New System.Windows.Forms.Button()
        Me.ButtonExit = New System.Windows.Forms.Button()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(510, 45)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.Location = New System.Drawing.Point(10, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Delete History"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelScreen)
        Me.PanelBody.Controls.Add(Me.ComboBoxScreen)
        Me.PanelBody.Controls.Add(Me.ButtonShow)
        Me.PanelBody.Controls.Add(Me.GridDetails)
        Me.PanelBody.Controls.Add(Me.LabelTransNo)
        Me.PanelBody.Controls.Add(Me.TextBoxTransNo)
        Me.PanelBody.Controls.Add(Me.ButtonDelete)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Location = New System.Drawing.Point(0, 46)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(510, 299)
        Me.PanelBody.TabIndex = 1
        '
        'LabelScreen
        '
        Me.LabelScreen.Location = New System.Drawing.Point(20, 20)
        Me.LabelScreen.Name = "LabelScreen"
        Me.LabelScreen.Size = New System.Drawing.Size(90, 18)
        Me.LabelScreen.TabIndex = 0
        Me.LabelScreen.Text = "Transaction"
        '
        'ComboBoxScreen
        '
        Me.ComboBoxScreen.Location = New System.Drawing.Point(120, 18)
        Me.ComboBoxScreen.Name = "ComboBoxScreen"
        Me.ComboBoxScreen.Size = New System.Drawing.Size(180, 21)
        Me.ComboBoxScreen.TabIndex = 1
        Me.ComboBoxScreen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxScreen.Items.AddRange(New Object() {"Sales Order", "Delivery Challan", "Proforma Invoice"})
        '
        'ButtonShow
        '
        Me.ButtonShow.Location = New System.Drawing.Point(320, 16)
        Me.ButtonShow.Name = "ButtonShow"
        Me.ButtonShow.Size = New System.Drawing.Size(90, 26)
        Me.ButtonShow.TabIndex = 2
        Me.ButtonShow.Text = "Show"
        Me.ButtonShow.UseVisualStyleBackColor = True
        '
        'GridDetails
        '
        Me.GridDetails.Location = New System.Drawing.Point(20, 50)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.Size = New System.Drawing.Size(470, 200)
        Me.GridDetails.TabIndex = 3
        Me.GridDetails.AllowUserToAddRows = False
        Me.GridDetails.AllowUserToDeleteRows = False
        Me.GridDetails.ReadOnly = True
        Me.GridDetails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDetails.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        '
        'LabelTransNo
        '
        Me.LabelTransNo.Location = New System.Drawing.Point(20, 265)
        Me.LabelTransNo.Name = "LabelTransNo"
        Me.LabelTransNo.Size = New System.Drawing.Size(90, 18)
        Me.LabelTransNo.TabIndex = 4
        Me.LabelTransNo.Text = "Trans No"
        '
        'TextBoxTransNo
        '
        Me.TextBoxTransNo.Location = New System.Drawing.Point(120, 263)
        Me.TextBoxTransNo.Name = "TextBoxTransNo"
        Me.TextBoxTransNo.Size = New System.Drawing.Size(120, 20)
        Me.TextBoxTransNo.TabIndex = 5
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Location = New System.Drawing.Point(300, 260)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(90, 26)
        Me.ButtonDelete.TabIndex = 6
        Me.ButtonDelete.Text = "Delete"
        Me.ButtonDelete.UseVisualStyleBackColor = True
        '
        'ButtonExit
        '
        Me.ButtonExit.Location = New System.Drawing.Point(400, 260)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(90, 26)
        Me.ButtonExit.TabIndex = 7
        Me.ButtonExit.Text = "Exit"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'FrmDeleteHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(510, 345)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmDeleteHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete History"
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents LabelScreen As System.Windows.Forms.Label
    Friend WithEvents ComboBoxScreen As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonShow As System.Windows.Forms.Button
    Friend WithEvents GridDetails As System.Windows.Forms.DataGridView
    Friend WithEvents LabelTransNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxTransNo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
End Class
End Namespace
