Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpmulti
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

    'Required by the Windows Form Designer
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
    Friend WithEvents RdoDesc As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CloseButton As CloseButton.CloseButton
    Friend WithEvents ChkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents RdoAsc As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmbColChk = New System.Windows.Forms.ComboBox()
        Me.lstView = New System.Windows.Forms.ListView()
        Me.HeaderPnl = New System.Windows.Forms.Panel()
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChkSelectAll = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CloseButton = New CloseButton.CloseButton()
        Me.HeaderPnl.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbColChk
        '
        Me.CmbColChk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColChk.Location = New System.Drawing.Point(171, 235)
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
        Me.lstView.CheckBoxes = True
        Me.lstView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstView.FullRowSelect = True
        Me.lstView.GridLines = True
        Me.lstView.HideSelection = False
        Me.lstView.ImeMode = System.Windows.Forms.ImeMode.On
        Me.lstView.Location = New System.Drawing.Point(2, 85)
        Me.lstView.MultiSelect = False
        Me.lstView.Name = "lstView"
        Me.lstView.Size = New System.Drawing.Size(683, 231)
        Me.lstView.TabIndex = 81
        Me.lstView.UseCompatibleStateImageBehavior = False
        '
        'HeaderPnl
        '
        Me.HeaderPnl.BackColor = System.Drawing.Color.White
        Me.HeaderPnl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HeaderPnl.Controls.Add(Me.GroupBox2)
        Me.HeaderPnl.Controls.Add(Me.btnDock)
        Me.HeaderPnl.Controls.Add(Me.btnRefresh)
        Me.HeaderPnl.Controls.Add(Me.Label1)
        Me.HeaderPnl.Controls.Add(Me.txtSrch)
        Me.HeaderPnl.Controls.Add(Me.Label3)
        Me.HeaderPnl.Controls.Add(Me.GroupBox1)
        Me.HeaderPnl.Controls.Add(Me.btnGo)
        Me.HeaderPnl.Controls.Add(Me.CmbColumns)
        Me.HeaderPnl.Location = New System.Drawing.Point(-1, -1)
        Me.HeaderPnl.Name = "HeaderPnl"
        Me.HeaderPnl.Size = New System.Drawing.Size(686, 83)
        Me.HeaderPnl.TabIndex = 86
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RdoDesc)
        Me.GroupBox2.Controls.Add(Me.RdoAsc)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(527, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(130, 40)
        Me.GroupBox2.TabIndex = 96
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order by"
        '
        'RdoDesc
        '
        Me.RdoDesc.Location = New System.Drawing.Point(62, 16)
        Me.RdoDesc.Name = "RdoDesc"
        Me.RdoDesc.Size = New System.Drawing.Size(52, 16)
        Me.RdoDesc.TabIndex = 1
        Me.RdoDesc.Text = "Desc"
        '
        'RdoAsc
        '
        Me.RdoAsc.Checked = True
        Me.RdoAsc.Location = New System.Drawing.Point(6, 16)
        Me.RdoAsc.Name = "RdoAsc"
        Me.RdoAsc.Size = New System.Drawing.Size(48, 16)
        Me.RdoAsc.TabIndex = 0
        Me.RdoAsc.TabStop = True
        Me.RdoAsc.Text = "Asc"
        '
        'btnDock
        '
        Me.btnDock.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnDock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDock.ForeColor = System.Drawing.Color.White
        Me.btnDock.Location = New System.Drawing.Point(419, 78)
        Me.btnDock.Name = "btnDock"
        Me.btnDock.Size = New System.Drawing.Size(96, 40)
        Me.btnDock.TabIndex = 94
        Me.btnDock.Text = "Full Screen"
        Me.btnDock.UseVisualStyleBackColor = False
        Me.btnDock.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.Color.White
        Me.btnRefresh.Location = New System.Drawing.Point(561, 50)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(96, 23)
        Me.btnRefresh.TabIndex = 93
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Search By"
        '
        'txtSrch
        '
        Me.txtSrch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSrch.Location = New System.Drawing.Point(243, 11)
        Me.txtSrch.Name = "txtSrch"
        Me.txtSrch.Size = New System.Drawing.Size(210, 21)
        Me.txtSrch.TabIndex = 91
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Search Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptContaining)
        Me.GroupBox1.Controls.Add(Me.OptExactWith)
        Me.GroupBox1.Controls.Add(Me.OptStartsWith)
        Me.GroupBox1.Location = New System.Drawing.Point(87, 37)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 39)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        '
        'OptContaining
        '
        Me.OptContaining.Checked = True
        Me.OptContaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptContaining.Location = New System.Drawing.Point(233, 11)
        Me.OptContaining.Name = "OptContaining"
        Me.OptContaining.Size = New System.Drawing.Size(81, 24)
        Me.OptContaining.TabIndex = 62
        Me.OptContaining.TabStop = True
        Me.OptContaining.Text = "Containing"
        '
        'OptExactWith
        '
        Me.OptExactWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptExactWith.Location = New System.Drawing.Point(131, 11)
        Me.OptExactWith.Name = "OptExactWith"
        Me.OptExactWith.Size = New System.Drawing.Size(80, 24)
        Me.OptExactWith.TabIndex = 61
        Me.OptExactWith.Tag = "Containing"
        Me.OptExactWith.Text = "Exact With"
        '
        'OptStartsWith
        '
        Me.OptStartsWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptStartsWith.Location = New System.Drawing.Point(25, 11)
        Me.OptStartsWith.Name = "OptStartsWith"
        Me.OptStartsWith.Size = New System.Drawing.Size(80, 24)
        Me.OptStartsWith.TabIndex = 60
        Me.OptStartsWith.Text = "Start With"
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.ForeColor = System.Drawing.Color.White
        Me.btnGo.Location = New System.Drawing.Point(525, 50)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(36, 23)
        Me.btnGo.TabIndex = 88
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'CmbColumns
        '
        Me.CmbColumns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColumns.Location = New System.Drawing.Point(87, 10)
        Me.CmbColumns.Name = "CmbColumns"
        Me.CmbColumns.Size = New System.Drawing.Size(148, 21)
        Me.CmbColumns.TabIndex = 87
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.LightBlue
        Me.lblHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Navy
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(686, 39)
        Me.lblHeader.TabIndex = 86
        Me.lblHeader.Text = "Header"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReturn
        '
        Me.lblReturn.BackColor = System.Drawing.Color.LightBlue
        Me.lblReturn.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.ForeColor = System.Drawing.Color.Navy
        Me.lblReturn.Location = New System.Drawing.Point(5, 7)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(527, 23)
        Me.lblReturn.TabIndex = 87
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLog
        '
        Me.lblLog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLog.ForeColor = System.Drawing.Color.Navy
        Me.lblLog.Location = New System.Drawing.Point(2, 4)
        Me.lblLog.Name = "lblLog"
        Me.lblLog.Size = New System.Drawing.Size(80, 30)
        Me.lblLog.TabIndex = 88
        Me.lblLog.Text = "Buyer  Loged Help"
        Me.lblLog.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChkSelectAll)
        Me.Panel1.Controls.Add(Me.HeaderPnl)
        Me.Panel1.Controls.Add(Me.lstView)
        Me.Panel1.Controls.Add(Me.CmbColChk)
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 322)
        Me.Panel1.TabIndex = 89
        '
        'ChkSelectAll
        '
        Me.ChkSelectAll.AutoSize = True
        Me.ChkSelectAll.Location = New System.Drawing.Point(6, 86)
        Me.ChkSelectAll.Name = "ChkSelectAll"
        Me.ChkSelectAll.Size = New System.Drawing.Size(15, 14)
        Me.ChkSelectAll.TabIndex = 87
        Me.ChkSelectAll.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblReturn)
        Me.Panel2.Controls.Add(Me.lblLog)
        Me.Panel2.Location = New System.Drawing.Point(0, 359)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(686, 39)
        Me.Panel2.TabIndex = 90
        '
        'CloseButton
        '
        Me.CloseButton.BackColor = System.Drawing.Color.Red
        Me.CloseButton.Location = New System.Drawing.Point(644, 10)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(21, 22)
        Me.CloseButton.TabIndex = 91
        Me.CloseButton.TabStop = False
        '
        'frmHelpmulti
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(687, 398)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblHeader)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmHelpmulti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.HeaderPnl.ResumeLayout(False)
        Me.HeaderPnl.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
