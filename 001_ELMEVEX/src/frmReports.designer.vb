Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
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

	Friend WithEvents wb As AxSHDocVw.AxWebBrowser
	Friend WithEvents butShow As System.Windows.Forms.Button
	Friend WithEvents butPrint As System.Windows.Forms.Button
	Friend WithEvents WebControl As AxSHDocVw.AxWebBrowser
	Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
	Friend WithEvents odlgDocument As System.Windows.Forms.OpenFileDialog
	Friend WithEvents CmdExport As System.Windows.Forms.Button
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents Txt_Mtf As System.Windows.Forms.Button
	Friend WithEvents Txt_ChPath As System.Windows.Forms.Button
	Friend WithEvents Txt_Mail As System.Windows.Forms.Button
	Friend WithEvents rbatt As System.Windows.Forms.RadioButton
	Friend WithEvents rbattas As System.Windows.Forms.RadioButton
	Friend WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Me.butShow = New System.Windows.Forms.Button()
        Me.butPrint = New System.Windows.Forms.Button()
        Me.WebControl = New AxSHDocVw.AxWebBrowser()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.odlgDocument = New System.Windows.Forms.OpenFileDialog()
        Me.CmdExport = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Txt_Mtf = New System.Windows.Forms.Button()
        Me.Txt_ChPath = New System.Windows.Forms.Button()
        Me.Txt_Mail = New System.Windows.Forms.Button()
        Me.rbatt = New System.Windows.Forms.RadioButton()
        Me.rbattas = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.WebControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butShow
        '
        Me.butShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.butShow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShow.ForeColor = System.Drawing.Color.White
        Me.butShow.Location = New System.Drawing.Point(988, 605)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(88, 24)
        Me.butShow.TabIndex = 1
        Me.butShow.Text = "&Exit"
        Me.butShow.UseVisualStyleBackColor = False
        '
        'butPrint
        '
        Me.butPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.butPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPrint.ForeColor = System.Drawing.Color.White
        Me.butPrint.Location = New System.Drawing.Point(770, 604)
        Me.butPrint.Name = "butPrint"
        Me.butPrint.Size = New System.Drawing.Size(96, 24)
        Me.butPrint.TabIndex = 2
        Me.butPrint.Text = "&Print"
        Me.butPrint.UseVisualStyleBackColor = False
        '
        'WebControl
        '
        Me.WebControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.WebControl.Enabled = True
        Me.WebControl.Location = New System.Drawing.Point(0, 0)
        Me.WebControl.OcxState = CType(resources.GetObject("WebControl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebControl.Size = New System.Drawing.Size(1090, 588)
        Me.WebControl.TabIndex = 3
        '
        'PrintDialog
        '
        Me.PrintDialog.PrintToFile = True
        '
        'CmdExport
        '
        Me.CmdExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdExport.ForeColor = System.Drawing.Color.White
        Me.CmdExport.Location = New System.Drawing.Point(667, 603)
        Me.CmdExport.Name = "CmdExport"
        Me.CmdExport.Size = New System.Drawing.Size(96, 24)
        Me.CmdExport.TabIndex = 7
        Me.CmdExport.Text = "Export Word"
        Me.CmdExport.UseVisualStyleBackColor = False
        Me.CmdExport.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(872, 604)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 24)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Export Excel"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'Txt_Mtf
        '
        Me.Txt_Mtf.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Txt_Mtf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Mtf.ForeColor = System.Drawing.Color.White
        Me.Txt_Mtf.Location = New System.Drawing.Point(256, 631)
        Me.Txt_Mtf.Name = "Txt_Mtf"
        Me.Txt_Mtf.Size = New System.Drawing.Size(104, 24)
        Me.Txt_Mtf.TabIndex = 9
        Me.Txt_Mtf.Text = "Move To"
        Me.Txt_Mtf.UseVisualStyleBackColor = False
        Me.Txt_Mtf.Visible = False
        '
        'Txt_ChPath
        '
        Me.Txt_ChPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Txt_ChPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_ChPath.ForeColor = System.Drawing.Color.White
        Me.Txt_ChPath.Location = New System.Drawing.Point(368, 631)
        Me.Txt_ChPath.Name = "Txt_ChPath"
        Me.Txt_ChPath.Size = New System.Drawing.Size(88, 24)
        Me.Txt_ChPath.TabIndex = 10
        Me.Txt_ChPath.Text = "Change Path"
        Me.Txt_ChPath.UseVisualStyleBackColor = False
        Me.Txt_ChPath.Visible = False
        '
        'Txt_Mail
        '
        Me.Txt_Mail.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Txt_Mail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txt_Mail.ForeColor = System.Drawing.Color.White
        Me.Txt_Mail.Location = New System.Drawing.Point(464, 631)
        Me.Txt_Mail.Name = "Txt_Mail"
        Me.Txt_Mail.Size = New System.Drawing.Size(48, 24)
        Me.Txt_Mail.TabIndex = 11
        Me.Txt_Mail.Text = "Mail"
        Me.Txt_Mail.UseVisualStyleBackColor = False
        Me.Txt_Mail.Visible = False
        '
        'rbatt
        '
        Me.rbatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbatt.ForeColor = System.Drawing.Color.Black
        Me.rbatt.Location = New System.Drawing.Point(170, 631)
        Me.rbatt.Name = "rbatt"
        Me.rbatt.Size = New System.Drawing.Size(80, 16)
        Me.rbatt.TabIndex = 14
        Me.rbatt.Text = "Attach"
        Me.rbatt.Visible = False
        '
        'rbattas
        '
        Me.rbattas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbattas.ForeColor = System.Drawing.Color.Black
        Me.rbattas.Location = New System.Drawing.Point(528, 630)
        Me.rbattas.Name = "rbattas"
        Me.rbattas.Size = New System.Drawing.Size(82, 24)
        Me.rbattas.TabIndex = 15
        Me.rbattas.Text = "AttachAs"
        Me.rbattas.Visible = False
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Brown
        Me.Label1.Location = New System.Drawing.Point(149, 604)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 24)
        Me.Label1.TabIndex = 16
        Me.Label1.Visible = False
        '
        'frmReports
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1090, 668)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbattas)
        Me.Controls.Add(Me.rbatt)
        Me.Controls.Add(Me.Txt_Mail)
        Me.Controls.Add(Me.Txt_ChPath)
        Me.Controls.Add(Me.Txt_Mtf)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CmdExport)
        Me.Controls.Add(Me.WebControl)
        Me.Controls.Add(Me.butPrint)
        Me.Controls.Add(Me.butShow)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.WebControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
