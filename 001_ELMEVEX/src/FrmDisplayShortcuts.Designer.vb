Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDisplayShortcuts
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDisplayShortcuts))
        Me.LstDisplay = New System.Windows.Forms.ListView()
        Me.Col1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.LstBox = New System.Windows.Forms.ListBox()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LstDisplay
        '
        Me.LstDisplay.BackColor = System.Drawing.SystemColors.Window
        Me.LstDisplay.BackgroundImageTiled = True
        Me.LstDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstDisplay.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col1, Me.Col2})
        Me.LstDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LstDisplay.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstDisplay.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.LstDisplay.FullRowSelect = True
        Me.LstDisplay.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LstDisplay.HideSelection = False
        Me.LstDisplay.Location = New System.Drawing.Point(0, 0)
        Me.LstDisplay.MultiSelect = False
        Me.LstDisplay.Name = "LstDisplay"
        Me.LstDisplay.Size = New System.Drawing.Size(200, 412)
        Me.LstDisplay.SmallImageList = Me.ImgList
        Me.LstDisplay.TabIndex = 0
        Me.LstDisplay.UseCompatibleStateImageBehavior = False
        Me.LstDisplay.View = System.Windows.Forms.View.Details
        '
        'Col1
        '
        Me.Col1.Text = "My Shortcuts"
        Me.Col1.Width = 200
        '
        'Col2
        '
        Me.Col2.Text = "MenuName"
        Me.Col2.Width = 0
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "Add_user.png")
        Me.ImgList.Images.SetKeyName(1, "Shortcut_Large.png")
        Me.ImgList.Images.SetKeyName(2, "Shortcut_Small.png")
        '
        'LstBox
        '
        Me.LstBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LstBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.LstBox.FormattingEnabled = True
        Me.LstBox.ItemHeight = 17
        Me.LstBox.Location = New System.Drawing.Point(275, 10)
        Me.LstBox.Name = "LstBox"
        Me.LstBox.Size = New System.Drawing.Size(128, 87)
        Me.LstBox.TabIndex = 1
        Me.LstBox.Visible = False
        '
        'BtnRefresh
        '
        Me.BtnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.BtnRefresh.BackgroundImage = My.Resources.Resources.refresh1
        Me.BtnRefresh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.BtnRefresh.Location = New System.Drawing.Point(179, 3)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(20, 18)
        Me.BtnRefresh.TabIndex = 2
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'FrmDisplayShortcuts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(202, 412)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.LstDisplay)
        Me.Controls.Add(Me.LstBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(200, 280)
        Me.Name = "FrmDisplayShortcuts"
        Me.Text = "FrmDisplayShortcuts"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstDisplay As System.Windows.Forms.ListView
    Friend WithEvents Col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LstBox As System.Windows.Forms.ListBox
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
End Class
End Namespace
