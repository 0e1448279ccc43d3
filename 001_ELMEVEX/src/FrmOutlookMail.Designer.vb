Namespace ELMEVEX
Partial Class FrmOutlookMail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTo As System.Windows.Forms.TextBox
    Friend WithEvents TxtCC As System.Windows.Forms.TextBox
    Friend WithEvents TxtSub As System.Windows.Forms.TextBox
    Friend WithEvents TxtAtt As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ofl As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtBCC As System.Windows.Forms.TextBox
    Friend WithEvents lstattdet As System.Windows.Forms.Panel
    Friend WithEvents lstclear As System.Windows.Forms.LinkLabel
    Friend WithEvents LstClearall As System.Windows.Forms.LinkLabel
    Friend WithEvents lstitemattach As System.Windows.Forms.ListBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Lstview As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtBody As System.Windows.Forms.RichTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmOutlookMail))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TxtTo = New System.Windows.Forms.TextBox()
        Me.TxtCC = New System.Windows.Forms.TextBox()
        Me.TxtSub = New System.Windows.Forms.TextBox()
        Me.TxtAtt = New System.Windows.Forms.TextBox()
        Me.lstattdet = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TxtBCC = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Lstview = New System.Windows.Forms.ListBox()
        Me.lstclear = New System.Windows.Forms.LinkLabel()
        Me.LstClearall = New System.Windows.Forms.LinkLabel()
        Me.ofl = New System.Windows.Forms.OpenFileDialog()
        Me.lstitemattach = New System.Windows.Forms.ListBox()
        Me.TxtBody = New System.Windows.Forms.RichTextBox()
        Me.lstattdet.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(446, 133)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 19)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Send"
        '
        'TxtTo
        '
        Me.TxtTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTo.ForeColor = System.Drawing.Color.Purple
        Me.TxtTo.Location = New System.Drawing.Point(96, 5)
        Me.TxtTo.Name = "TxtTo"
        Me.TxtTo.Size = New System.Drawing.Size(296, 20)
        Me.TxtTo.TabIndex = 2
        Me.TxtTo.Text = ""
        '
        'TxtCC
        '
        Me.TxtCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCC.ForeColor = System.Drawing.Color.Purple
        Me.TxtCC.Location = New System.Drawing.Point(96, 37)
        Me.TxtCC.Name = "TxtCC"
        Me.TxtCC.Size = New System.Drawing.Size(296, 20)
        Me.TxtCC.TabIndex = 3
        Me.TxtCC.Text = ""
        '
        'TxtSub
        '
        Me.TxtSub.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtSub.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSub.ForeColor = System.Drawing.Color.Purple
        Me.TxtSub.Location = New System.Drawing.Point(96, 101)
        Me.TxtSub.Name = "TxtSub"
        Me.TxtSub.Size = New System.Drawing.Size(296, 20)
        Me.TxtSub.TabIndex = 4
        Me.TxtSub.Text = ""
        '
        'TxtAtt
        '
        Me.TxtAtt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAtt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAtt.ForeColor = System.Drawing.Color.Purple
        Me.TxtAtt.Location = New System.Drawing.Point(96, 133)
        Me.TxtAtt.Name = "TxtAtt"
        Me.TxtAtt.Size = New System.Drawing.Size(240, 20)
        Me.TxtAtt.TabIndex = 5
        Me.TxtAtt.Text = ""
        '
        'lstattdet
        '
        Me.lstattdet.Controls.Add(Me.Label1)
        Me.lstattdet.Controls.Add(Me.LinkLabel1)
        Me.lstattdet.Controls.Add(Me.TxtBCC)
        Me.lstattdet.Controls.Add(Me.Label6)
        Me.lstattdet.Controls.Add(Me.Button2)
        Me.lstattdet.Controls.Add(Me.Label3)
        Me.lstattdet.Controls.Add(Me.Label2)
        Me.lstattdet.Controls.Add(Me.TxtTo)
        Me.lstattdet.Controls.Add(Me.TxtSub)
        Me.lstattdet.Controls.Add(Me.TxtCC)
        Me.lstattdet.Controls.Add(Me.TxtAtt)
        Me.lstattdet.Controls.Add(Me.Label4)
        Me.lstattdet.Controls.Add(Me.Label5)
        Me.lstattdet.Controls.Add(Me.Lstview)
        Me.lstattdet.Controls.Add(Me.Button1)
        Me.lstattdet.Controls.Add(Me.lstclear)
        Me.lstattdet.Controls.Add(Me.LstClearall)
        Me.lstattdet.Location = New System.Drawing.Point(0, 0)
        Me.lstattdet.Name = "lstattdet"
        Me.lstattdet.Size = New System.Drawing.Size(632, 160)
        Me.lstattdet.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(408, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Attachment List"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(376, 136)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(48, 16)
        Me.LinkLabel1.TabIndex = 12
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Upload"
        '
        'TxtBCC
        '
        Me.TxtBCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtBCC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBCC.ForeColor = System.Drawing.Color.Purple
        Me.TxtBCC.Location = New System.Drawing.Point(96, 69)
        Me.TxtBCC.Name = "TxtBCC"
        Me.TxtBCC.Size = New System.Drawing.Size(296, 20)
        Me.TxtBCC.TabIndex = 2
        Me.TxtBCC.Text = ""
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(8, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "BCC"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Location = New System.Drawing.Point(344, 132)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(24, 24)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "..."
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(8, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "CC"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Image = CType(resources.GetObject("Label2.Image"), System.Drawing.Image)
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2.Location = New System.Drawing.Point(8, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 19)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "To"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Subject"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Attachment"
        '
        'Lstview
        '
        Me.Lstview.BackColor = System.Drawing.Color.Linen
        Me.Lstview.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lstview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lstview.Location = New System.Drawing.Point(408, 30)
        Me.Lstview.Name = "Lstview"
        Me.Lstview.Size = New System.Drawing.Size(208, 91)
        Me.Lstview.TabIndex = 12
        '
        'lstclear
        '
        Me.lstclear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstclear.Location = New System.Drawing.Point(533, 8)
        Me.lstclear.Name = "lstclear"
        Me.lstclear.Size = New System.Drawing.Size(40, 16)
        Me.lstclear.TabIndex = 10
        Me.lstclear.TabStop = True
        Me.lstclear.Text = "Clear"
        '
        'LstClearall
        '
        Me.LstClearall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstClearall.Location = New System.Drawing.Point(573, 8)
        Me.LstClearall.Name = "LstClearall"
        Me.LstClearall.Size = New System.Drawing.Size(56, 16)
        Me.LstClearall.TabIndex = 11
        Me.LstClearall.TabStop = True
        Me.LstClearall.Text = "ClearAll"
        '
        'lstitemattach
        '
        Me.lstitemattach.Location = New System.Drawing.Point(232, 272)
        Me.lstitemattach.Name = "lstitemattach"
        Me.lstitemattach.Size = New System.Drawing.Size(304, 17)
        Me.lstitemattach.TabIndex = 8
        Me.lstitemattach.Visible = False
        '
        'TxtBody
        '
        Me.TxtBody.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TxtBody.Location = New System.Drawing.Point(8, 168)
        Me.TxtBody.Name = "TxtBody"
        Me.TxtBody.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TxtBody.Size = New System.Drawing.Size(616, 184)
        Me.TxtBody.TabIndex = 11
        Me.TxtBody.Text = ""
        '
        'FrmOutlookMail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(634, 367)
        Me.Controls.Add(Me.TxtBody)
        Me.Controls.Add(Me.lstattdet)
        Me.Controls.Add(Me.lstitemattach)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmOutlookMail"
        Me.Text = "Target Mail"
        Me.lstattdet.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
