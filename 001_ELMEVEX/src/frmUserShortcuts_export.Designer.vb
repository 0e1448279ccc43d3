Namespace ELMEVEX
Partial Class frmUserShortcuts

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserShortcuts))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmnu1 = New System.Windows.Forms.ContextMenu
        Me.mnuvisible = New System.Windows.Forms.MenuItem
        Me.mnuEnable = New System.Windows.Forms.MenuItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtnRepeat = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.tv1 = New System.Windows.Forms.TreeView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbVisAll = New System.Windows.Forms.CheckBox
        Me.cbEnbALl = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbSearch = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbDept = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbDesig = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbUserLevel = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbuserCode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbUserName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbPrev = New System.Windows.Forms.GroupBox
        Me.cbSelectAll = New System.Windows.Forms.CheckBox
        Me.cbPrint = New System.Windows.Forms.CheckBox
        Me.cbSearch = New System.Windows.Forms.CheckBox
        Me.cbDelete = New System.Windows.Forms.CheckBox
        Me.cbEdit = New System.Windows.Forms.CheckBox
        Me.cbSave = New System.Windows.Forms.CheckBox
        Me.cbNew = New System.Windows.Forms.CheckBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbPrev.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        '
        'cmnu1
        '
        Me.cmnu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuvisible, Me.mnuEnable})
        '
        'mnuvisible
        '
        Me.mnuvisible.Index = 0
        Me.mnuvisible.Text = "Visible"
        '
        'mnuEnable
        '
        Me.mnuEnable.Index = 1
        Me.mnuEnable.Text = "Enable"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabelCaption)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(685, 45)
        Me.Panel2.TabIndex = 8
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(306, 8)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(229, 24)
        Me.LabelCaption.TabIndex = 100
        Me.LabelCaption.Text = "Configure Menu Shortcuts"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.BtnRepeat)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.tv1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.tbSearch)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.btnGo)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.gbPrev)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Location = New System.Drawing.Point(0, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(685, 503)
        Me.Panel1.TabIndex = 19
        '
        'BtnRepeat
        '
        Me.BtnRepeat.BackColor = System.Drawing.SystemColors.Window
        Me.BtnRepeat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRepeat.ForeColor = System.Drawing.Color.Black
        Me.BtnRepeat.Location = New System.Drawing.Point(476, 4)
        Me.BtnRepeat.Name = "BtnRepeat"
        Me.BtnRepeat.Size = New System.Drawing.Size(115, 31)
        Me.BtnRepeat.TabIndex = 20
        Me.BtnRepeat.Text = "Repeat Shortcuts"
        Me.BtnRepeat.UseVisualStyleBackColor = False
        Me.BtnRepeat.Visible = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.Window
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Black
        Me.btnExit.Location = New System.Drawing.Point(546, 164)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(66, 31)
        Me.btnExit.TabIndex = 19
        Me.btnExit.Text = "Close"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'tv1
        '
        Me.tv1.BackColor = System.Drawing.Color.White
        Me.tv1.CheckBoxes = True
        Me.tv1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tv1.ImageIndex = 0
        Me.tv1.ImageList = Me.ImageList1
        Me.tv1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.tv1.Location = New System.Drawing.Point(5, 30)
        Me.tv1.Name = "tv1"
        Me.tv1.SelectedImageIndex = 0
        Me.tv1.Size = New System.Drawing.Size(353, 467)
        Me.tv1.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbVisAll)
        Me.GroupBox2.Controls.Add(Me.cbEnbALl)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(457, 290)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(159, 46)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'cbVisAll
        '
        Me.cbVisAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVisAll.ForeColor = System.Drawing.Color.Navy
        Me.cbVisAll.Location = New System.Drawing.Point(100, 21)
        Me.cbVisAll.Name = "cbVisAll"
        Me.cbVisAll.Size = New System.Drawing.Size(127, 16)
        Me.cbVisAll.TabIndex = 13
        Me.cbVisAll.Text = "Make All Visible"
        '
        'cbEnbALl
        '
        Me.cbEnbALl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEnbALl.ForeColor = System.Drawing.Color.Navy
        Me.cbEnbALl.Location = New System.Drawing.Point(4, 21)
        Me.cbEnbALl.Name = "cbEnbALl"
        Me.cbEnbALl.Size = New System.Drawing.Size(82, 16)
        Me.cbEnbALl.TabIndex = 12
        Me.cbEnbALl.Text = "Enable All"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Menu List"
        '
        'tbSearch
        '
        Me.tbSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSearch.Location = New System.Drawing.Point(59, 4)
        Me.tbSearch.Name = "tbSearch"
        Me.tbSearch.Size = New System.Drawing.Size(250, 21)
        Me.tbSearch.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(6, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 19)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Search"
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.SystemColors.Window
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.ForeColor = System.Drawing.Color.Black
        Me.btnGo.Location = New System.Drawing.Point(315, 3)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(43, 25)
        Me.btnGo.TabIndex = 17
        Me.btnGo.Text = "Go"
        Me.btnGo.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbDept)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.tbDesig)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbUserLevel)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.tbuserCode)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.tbUserName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(375, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 128)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "User Details"
        '
        'tbDept
        '
        Me.tbDept.BackColor = System.Drawing.SystemColors.Info
        Me.tbDept.Location = New System.Drawing.Point(80, 70)
        Me.tbDept.Name = "tbDept"
        Me.tbDept.ReadOnly = True
        Me.tbDept.Size = New System.Drawing.Size(213, 21)
        Me.tbDept.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(5, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 16)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Department"
        '
        'tbDesig
        '
        Me.tbDesig.BackColor = System.Drawing.SystemColors.Info
        Me.tbDesig.Location = New System.Drawing.Point(80, 94)
        Me.tbDesig.Name = "tbDesig"
        Me.tbDesig.ReadOnly = True
        Me.tbDesig.Size = New System.Drawing.Size(213, 21)
        Me.tbDesig.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(5, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Designation"
        '
        'tbUserLevel
        '
        Me.tbUserLevel.BackColor = System.Drawing.SystemColors.Info
        Me.tbUserLevel.Location = New System.Drawing.Point(104, 128)
        Me.tbUserLevel.Name = "tbUserLevel"
        Me.tbUserLevel.ReadOnly = True
        Me.tbUserLevel.Size = New System.Drawing.Size(168, 21)
        Me.tbUserLevel.TabIndex = 4
        Me.tbUserLevel.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "User Level"
        Me.Label4.Visible = False
        '
        'tbuserCode
        '
        Me.tbuserCode.Location = New System.Drawing.Point(80, 22)
        Me.tbuserCode.Name = "tbuserCode"
        Me.tbuserCode.Size = New System.Drawing.Size(213, 21)
        Me.tbuserCode.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(5, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "User Code"
        '
        'tbUserName
        '
        Me.tbUserName.BackColor = System.Drawing.SystemColors.Info
        Me.tbUserName.Location = New System.Drawing.Point(80, 46)
        Me.tbUserName.Name = "tbUserName"
        Me.tbUserName.ReadOnly = True
        Me.tbUserName.Size = New System.Drawing.Size(213, 21)
        Me.tbUserName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(5, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "User Name"
        '
        'gbPrev
        '
        Me.gbPrev.Controls.Add(Me.cbSelectAll)
        Me.gbPrev.Controls.Add(Me.cbPrint)
        Me.gbPrev.Controls.Add(Me.cbSearch)
        Me.gbPrev.Controls.Add(Me.cbDelete)
        Me.gbPrev.Controls.Add(Me.cbEdit)
        Me.gbPrev.Controls.Add(Me.cbSave)
        Me.gbPrev.Controls.Add(Me.cbNew)
        Me.gbPrev.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPrev.ForeColor = System.Drawing.Color.Navy
        Me.gbPrev.Location = New System.Drawing.Point(461, 342)
        Me.gbPrev.Name = "gbPrev"
        Me.gbPrev.Size = New System.Drawing.Size(92, 40)
        Me.gbPrev.TabIndex = 10
        Me.gbPrev.TabStop = False
        Me.gbPrev.Text = "Privileges"
        Me.gbPrev.Visible = False
        '
        'cbSelectAll
        '
        Me.cbSelectAll.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSelectAll.Location = New System.Drawing.Point(16, 128)
        Me.cbSelectAll.Name = "cbSelectAll"
        Me.cbSelectAll.Size = New System.Drawing.Size(96, 16)
        Me.cbSelectAll.TabIndex = 11
        Me.cbSelectAll.Text = "Select All"
        '
        'cbPrint
        '
        Me.cbPrint.Location = New System.Drawing.Point(16, 96)
        Me.cbPrint.Name = "cbPrint"
        Me.cbPrint.Size = New System.Drawing.Size(96, 16)
        Me.cbPrint.TabIndex = 10
        Me.cbPrint.Text = "Print"
        '
        'cbSearch
        '
        Me.cbSearch.Location = New System.Drawing.Point(16, 64)
        Me.cbSearch.Name = "cbSearch"
        Me.cbSearch.Size = New System.Drawing.Size(96, 16)
        Me.cbSearch.TabIndex = 8
        Me.cbSearch.Text = "Search"
        '
        'cbDelete
        '
        Me.cbDelete.Location = New System.Drawing.Point(16, 80)
        Me.cbDelete.Name = "cbDelete"
        Me.cbDelete.Size = New System.Drawing.Size(96, 16)
        Me.cbDelete.TabIndex = 9
        Me.cbDelete.Text = "Delete"
        '
        'cbEdit
        '
        Me.cbEdit.Location = New System.Drawing.Point(16, 48)
        Me.cbEdit.Name = "cbEdit"
        Me.cbEdit.Size = New System.Drawing.Size(96, 16)
        Me.cbEdit.TabIndex = 7
        Me.cbEdit.Text = "Edit"
        '
        'cbSave
        '
        Me.cbSave.Location = New System.Drawing.Point(16, 32)
        Me.cbSave.Name = "cbSave"
        Me.cbSave.Size = New System.Drawing.Size(96, 16)
        Me.cbSave.TabIndex = 6
        Me.cbSave.Text = "Save"
        '
        'cbNew
        '
        Me.cbNew.Location = New System.Drawing.Point(16, 16)
        Me.cbNew.Name = "cbNew"
        Me.cbNew.Size = New System.Drawing.Size(56, 16)
        Me.cbNew.TabIndex = 5
        Me.cbNew.Text = "New"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Window
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(476, 164)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(66, 31)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Location = New System.Drawing.Point(0, 546)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(685, 45)
        Me.Panel3.TabIndex = 20
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.Mini__Orig___Copy2
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(457, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 26)
        Me.Button2.TabIndex = 102
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources._Exit
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Location = New System.Drawing.Point(486, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 101
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'frmUserShortcuts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(687, 591)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "frmUserShortcuts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configure Menu Shortcuts"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbPrev.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents cmnu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuvisible As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEnable As System.Windows.Forms.MenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tv1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbuserCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbUserName As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbPrint As System.Windows.Forms.CheckBox
    Friend WithEvents cbSearch As System.Windows.Forms.CheckBox
    Friend WithEvents cbDelete As System.Windows.Forms.CheckBox
    Friend WithEvents cbEdit As System.Windows.Forms.CheckBox
    Friend WithEvents cbSave As System.Windows.Forms.CheckBox
    Friend WithEvents cbNew As System.Windows.Forms.CheckBox
    Friend WithEvents cbSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbVisAll As System.Windows.Forms.CheckBox
    Friend WithEvents cbEnbALl As System.Windows.Forms.CheckBox
    Friend WithEvents gbPrev As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents BtnRepeat As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbUserLevel As TextBox
    Friend WithEvents tbDept As TextBox
    Friend WithEvents tbDesig As TextBox
End Class
End Namespace
