Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelMaster = New System.Windows.Forms.Label
        Me.ComboBoxMaster = New System.Windows.Forms.ComboBox
        Me.LabelFile = New System.Windows.Forms.Label
        Me.TextBoxFile = New System.Windows.Forms.TextBox
        Me.ButtonBrowse = New System.Windows.Forms.Button
        Me.ButtonImport = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LabelMaster.Location = New System.Drawing.Point(12, 15)
        Me.LabelMaster.Name = "LabelMaster"
        Me.LabelMaster.Size = New System.Drawing.Size(80, 20)
        Me.LabelMaster.Text = "Master"
        Me.ComboBoxMaster.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMaster.Location = New System.Drawing.Point(100, 12)
        Me.ComboBoxMaster.Name = "ComboBoxMaster"
        Me.ComboBoxMaster.Size = New System.Drawing.Size(160, 21)
        Me.LabelFile.Location = New System.Drawing.Point(12, 45)
        Me.LabelFile.Name = "LabelFile"
        Me.LabelFile.Size = New System.Drawing.Size(80, 20)
        Me.LabelFile.Text = "File"
        Me.TextBoxFile.Location = New System.Drawing.Point(100, 42)
        Me.TextBoxFile.Name = "TextBoxFile"
        Me.TextBoxFile.Size = New System.Drawing.Size(260, 20)
        Me.ButtonBrowse.Location = New System.Drawing.Point(366, 40)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(30, 23)
        Me.ButtonBrowse.Text = "..."
        Me.ButtonImport.Location = New System.Drawing.Point(100, 75)
        Me.ButtonImport.Name = "ButtonImport"
        Me.ButtonImport.Size = New System.Drawing.Size(75, 25)
        Me.ButtonImport.Text = "&Import"
        Me.ButtonClose.Location = New System.Drawing.Point(185, 75)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(75, 25)
        Me.ButtonClose.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(410, 115)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabelMaster, Me.ComboBoxMaster, Me.LabelFile, Me.TextBoxFile, Me.ButtonBrowse, Me.ButtonImport, Me.ButtonClose})
        Me.Name = "Form1"
        Me.Text = "Import Masters"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LabelMaster As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMaster As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFile As System.Windows.Forms.Label
    Friend WithEvents TextBoxFile As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBrowse As System.Windows.Forms.Button
    Friend WithEvents ButtonImport As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
End Namespace
