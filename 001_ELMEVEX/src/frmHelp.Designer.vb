Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmbColChk As System.Windows.Forms.ComboBox
    Friend WithEvents lstView As System.Windows.Forms.ListView
    Friend WithEvents btnDock As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSrch As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OptContaining As System.Windows.Forms.RadioButton
    Friend WithEvents OptExactWith As System.Windows.Forms.RadioButton
    Friend WithEvents OptStartsWith As System.Windows.Forms.RadioButton
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents CmbColumns As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents HeaderPnl As System.Windows.Forms.Panel
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents lblLog As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RdoAsc As System.Windows.Forms.RadioButton
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents CloseButton As Global.CloseButton.CloseButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RdoDesc As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmbColChk = New System.Windows.Forms.ComboBox()
        Me.lstView = New System.Windows.Forms.ListView()
        Me.HeaderPnl = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RdoDesc = New System.Windows.Forms.RadioButton()
        Me.RdoAsc = New System.Windows.Forms.RadioButton()
        Me.btnDock = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSrch = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OptContaining = New System.Windows.Forms.RadioButton()
        Me.OptExactWith = New System.Windows.Forms.RadioButton()
        Me.OptStartsWith = New System.Windows.Forms.RadioButton()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.CmbColumns = New System.Windows.Forms.ComboBox()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.lblLog = New System.Windows.Forms.Label()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.CloseButton = New Global.CloseButton.CloseButton()
        Me.HeaderPnl.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbColChk
        '
        Me.CmbColChk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColChk.Location = New System.Drawing.Point(168, 232)
        Me.CmbColChk.Name = "CmbColChk"
        Me.CmbColChk.Size = New System.Drawing.Size(136, 21)
        Me.CmbColChk.TabIndex = 2
        Me.CmbColChk.Visible = False
        '
        'lstView
        '
        Me.lstView.AllowColumnReorder = True
        Me.lstView.AllowDrop = True
        Me.lstView.BackColor = System.Drawing.Color.White
        Me.lstView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstView.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstView.ForeColor = System.Drawing.Color.Black
        Me.lstView.FullRowSelect = True
        Me.lstView.GridLines = True
        Me.lstView.HideSelection = False
        Me.lstView.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.lstView.Location = New System.Drawing.Point(3, 127)
        Me.lstView.MultiSelect = False
        Me.lstView.Name = "lstView"
        Me.lstView.Size = New System.Drawing.Size(532, 231)
        Me.lstView.TabIndex = 81
        Me.lstView.UseCompatibleStateImageBehavior = False
        '
        'HeaderPnl
        '
        Me.HeaderPnl.BackColor = System.Drawing.Color.White
        Me.HeaderPnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPnl.Controls.Add(Me.Panel1)
        Me.HeaderPnl.Controls.Add(Me.GroupBox2)
        Me.HeaderPnl.Controls.Add(Me.btnDock)
        Me.HeaderPnl.Controls.Add(Me.btnRefresh)
        Me.HeaderPnl.Controls.Add(Me.Label1)
        Me.HeaderPnl.Controls.Add(Me.txtSrch)
        Me.HeaderPnl.Controls.Add(Me.Label3)
        Me.HeaderPnl.Controls.Add(Me.GroupBox1)
        Me.HeaderPnl.Controls.Add(Me.btnGo)
        Me.HeaderPnl.Controls.Add(Me.CmbColumns)
        Me.HeaderPnl.Location = New System.Drawing.Point(0, 34)
        Me.HeaderPnl.Name = "HeaderPnl"
        Me.HeaderPnl.Size = New System.Drawing.Size(538, 330)
        Me.HeaderPnl.TabIndex = 86
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(1, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(538, 5)
        Me.Panel1.TabIndex = 96
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RdoDesc)
        Me.GroupBox2.Controls.Add(Me.RdoAsc)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(397, -1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(125, 43)
        Me.GroupBox2.TabIndex = 95
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order by"
        '
        'RdoDesc
        '
        Me.RdoDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdoDesc.Location = New System.Drawing.Point(63, 15)
        Me.RdoDesc.Name = "RdoDesc"
        Me.RdoDesc.Size = New System.Drawing.Size(54, 21)
        Me.RdoDesc.TabIndex = 1
        Me.RdoDesc.Text = "Desc"
        '
        'RdoAsc
        '
        Me.RdoAsc.Checked = True
        Me.RdoAsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RdoAsc.Location = New System.Drawing.Point(6, 16)
        Me.RdoAsc.Name = "RdoAsc"
        Me.RdoAsc.Size = New System.Drawing.Size(44, 19)
        Me.RdoAsc.TabIndex = 0
        Me.RdoAsc.TabStop = True
        Me.RdoAsc.Text = "Asc"
        '
        'btnDock
        '
        Me.btnDock.BackColor = System.Drawing.Color.Transparent
        Me.btnDock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDock.Location = New System.Drawing.Point(411, 79)
        Me.btnDock.Name = "btnDock"
        Me.btnDock.Size = New System.Drawing.Size(109, 33)
        Me.btnDock.TabIndex = 94
        Me.btnDock.Text = "Full Screen"
        Me.btnDock.UseVisualStyleBackColor = False
        Me.btnDock.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Location = New System.Drawing.Point(441, 48)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(70, 26)
        Me.btnRefresh.TabIndex = 93
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Search By"
        '
        'txtSrch
        '
        Me.txtSrch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSrch.Location = New System.Drawing.Point(237, 12)
        Me.txtSrch.Name = "txtSrch"
        Me.txtSrch.Size = New System.Drawing.Size(144, 21)
        Me.txtSrch.TabIndex = 91
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Search Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptContaining)
        Me.GroupBox1.Controls.Add(Me.OptExactWith)
        Me.GroupBox1.Controls.Add(Me.OptStartsWith)
        Me.GroupBox1.Location = New System.Drawing.Point(81, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 41)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        '
        'OptContaining
        '
        Me.OptContaining.Checked = True
        Me.OptContaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptContaining.Location = New System.Drawing.Point(198, 12)
        Me.OptContaining.Name = "OptContaining"
        Me.OptContaining.Size = New System.Drawing.Size(85, 24)
        Me.OptContaining.TabIndex = 62
        Me.OptContaining.TabStop = True
        Me.OptContaining.Text = "Containing"
        '
        'OptExactWith
        '
        Me.OptExactWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptExactWith.Location = New System.Drawing.Point(102, 12)
        Me.OptExactWith.Name = "OptExactWith"
        Me.OptExactWith.Size = New System.Drawing.Size(83, 24)
        Me.OptExactWith.TabIndex = 61
        Me.OptExactWith.Tag = "Containing"
        Me.OptExactWith.Text = "Exact With"
        '
        'OptStartsWith
        '
        Me.OptStartsWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptStartsWith.Location = New System.Drawing.Point(9, 12)
        Me.OptStartsWith.Name = "OptStartsWith"
        Me.OptStartsWith.Size = New System.Drawing.Size(80, 24)
        Me.OptStartsWith.TabIndex = 60
        Me.OptStartsWith.Text = "Start With"
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.Color.Transparent
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGo.Location = New System.Drawing.Point(401, 48)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(36, 27)
        Me.btnGo.TabIndex = 88
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'CmbColumns
        '
        Me.CmbColumns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbColumns.Location = New System.Drawing.Point(81, 11)
        Me.CmbColumns.Name = "CmbColumns"
        Me.CmbColumns.Size = New System.Drawing.Size(148, 23)
        Me.CmbColumns.TabIndex = 87
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.LightBlue
        Me.lblHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(538, 35)
        Me.lblHeader.TabIndex = 86
        Me.lblHeader.Text = "Header"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReturn
        '
        Me.lblReturn.BackColor = System.Drawing.Color.LightBlue
        Me.lblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.ForeColor = System.Drawing.Color.Navy
        Me.lblReturn.Location = New System.Drawing.Point(3, 6)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(516, 23)
        Me.lblReturn.TabIndex = 87
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLog
        '
        Me.lblLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLog.ForeColor = System.Drawing.Color.Navy
        Me.lblLog.Location = New System.Drawing.Point(3, 4)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(80, 30)
        Me.lblLog.TabIndex = 88
        Me.lblLog.Text = "Buyer  Loged Help"
        Me.lblLog.Visible = False
        '
        'panelFooter
        '
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.lblLog)
        Me.panelFooter.Controls.Add(Me.lblReturn)
        Me.panelFooter.Location = New System.Drawing.Point(0, 363)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(538, 35)
        Me.panelFooter.TabIndex = 89
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.Location = New System.Drawing.Point(514, 3)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton.TabIndex = 90
        Me.CloseButton.TabStop = False
        '
        'frmHelp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(538, 398)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.panelFooter)
        Me.Controls.Add(Me.lstView)
        Me.Controls.Add(Me.CmbColChk)
        Me.Controls.Add(Me.HeaderPnl)
        Me.Controls.Add(Me.lblHeader)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.HeaderPnl.ResumeLayout(False)
        Me.HeaderPnl.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
