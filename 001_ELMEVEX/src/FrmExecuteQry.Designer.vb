Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExecuteQry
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExecuteQry))
        Me.txtCmdWindow = New System.Windows.Forms.TextBox()
        Me.TabResult = New System.Windows.Forms.TabControl()
        Me.Query = New System.Windows.Forms.TabPage()
        Me.LstQuery = New System.Windows.Forms.ListView()
        Me.TabOutput = New System.Windows.Forms.TabPage()
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.BtnExecute = New System.Windows.Forms.Button()
        Me.TabResult.SuspendLayout()
        Me.Query.SuspendLayout()
        Me.TabOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCmdWindow
        '
        Me.txtCmdWindow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCmdWindow.Location = New System.Drawing.Point(2, 1)
        Me.txtCmdWindow.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCmdWindow.Multiline = True
        Me.txtCmdWindow.Name = "txtCmdWindow"
        Me.txtCmdWindow.Size = New System.Drawing.Size(1214, 238)
        Me.txtCmdWindow.TabIndex = 1
        '
        'TabResult
        '
        Me.TabResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabResult.Controls.Add(Me.Query)
        Me.TabResult.Controls.Add(Me.TabOutput)
        Me.TabResult.Location = New System.Drawing.Point(5, 286)
        Me.TabResult.Name = "TabResult"
        Me.TabResult.SelectedIndex = 0
        Me.TabResult.Size = New System.Drawing.Size(1211, 284)
        Me.TabResult.TabIndex = 5
        '
        'Query
        '
        Me.Query.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Query.Controls.Add(Me.LstQuery)
        Me.Query.Location = New System.Drawing.Point(4, 26)
        Me.Query.Name = "Query"
        Me.Query.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Query.Size = New System.Drawing.Size(1203, 254)
        Me.Query.TabIndex = 0
        Me.Query.Text = "Query"
        '
        'LstQuery
        '
        Me.LstQuery.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.LstQuery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstQuery.FullRowSelect = True
        Me.LstQuery.GridLines = True
        Me.LstQuery.LabelEdit = True
        Me.LstQuery.Location = New System.Drawing.Point(0, 0)
        Me.LstQuery.Name = "LstQuery"
        Me.LstQuery.Size = New System.Drawing.Size(1199, 250)
        Me.LstQuery.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LstQuery.TabIndex = 0
        Me.LstQuery.UseCompatibleStateImageBehavior = False
        Me.LstQuery.View = System.Windows.Forms.View.Details
        '
        'TabOutput
        '
        Me.TabOutput.Controls.Add(Me.txtOutput)
        Me.TabOutput.Location = New System.Drawing.Point(4, 26)
        Me.TabOutput.Name = "TabOutput"
        Me.TabOutput.Size = New System.Drawing.Size(1203, 254)
        Me.TabOutput.TabIndex = 1
        Me.TabOutput.Text = "Output"
        '
        'txtOutput
        '
        Me.txtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOutput.Location = New System.Drawing.Point(0, 0)
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.Size = New System.Drawing.Size(1203, 258)
        Me.txtOutput.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(31, 247)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 29)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Execute"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'BtnExecute
        '
        Me.BtnExecute.BackColor = System.Drawing.Color.Transparent
        Me.BtnExecute.BackgroundImage = CType(resources.GetObject("BtnExecute.BackgroundImage"), System.Drawing.Image)
        Me.BtnExecute.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnExecute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnExecute.Location = New System.Drawing.Point(5, 246)
        Me.BtnExecute.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnExecute.Name = "BtnExecute"
        Me.BtnExecute.Size = New System.Drawing.Size(28, 30)
        Me.BtnExecute.TabIndex = 2
        Me.BtnExecute.UseVisualStyleBackColor = True
        '
        'FrmExecuteQry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1218, 582)
        Me.Controls.Add(Me.TabResult)
        Me.Controls.Add(Me.BtnExecute)
        Me.Controls.Add(Me.txtCmdWindow)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FrmExecuteQry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ExecuteQry"
        Me.TabResult.ResumeLayout(False)
        Me.Query.ResumeLayout(False)
        Me.TabOutput.ResumeLayout(False)
        Me.TabOutput.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCmdWindow As System.Windows.Forms.TextBox
    Friend WithEvents BtnExecute As System.Windows.Forms.Button
    Friend WithEvents TabResult As System.Windows.Forms.TabControl
    Friend WithEvents Query As System.Windows.Forms.TabPage
    Friend WithEvents LstQuery As System.Windows.Forms.ListView
    Friend WithEvents TabOutput As System.Windows.Forms.TabPage
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
