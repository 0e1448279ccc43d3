Namespace ELMEVEX
Partial Class frmPrintSetting
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents rbtnDos As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnWindows As System.Windows.Forms.RadioButton
    Friend WithEvents lblNoOfCopies As System.Windows.Forms.Label
    Friend WithEvents txtNoOfCopies As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.rbtnDos = New System.Windows.Forms.RadioButton()
        Me.rbtnWindows = New System.Windows.Forms.RadioButton()
        Me.lblNoOfCopies = New System.Windows.Forms.Label()
        Me.txtNoOfCopies = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbtnDos
        '
        Me.rbtnDos.Checked = True
        Me.rbtnDos.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDos.Location = New System.Drawing.Point(40, 24)
        Me.rbtnDos.Name = "rbtnDos"
        Me.rbtnDos.Size = New System.Drawing.Size(128, 24)
        Me.rbtnDos.TabIndex = 1
        Me.rbtnDos.TabStop = True
        Me.rbtnDos.Text = "DOS Print"
        '
        'rbtnWindows
        '
        Me.rbtnWindows.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnWindows.Location = New System.Drawing.Point(136, 24)
        Me.rbtnWindows.Name = "rbtnWindows"
        Me.rbtnWindows.Size = New System.Drawing.Size(128, 24)
        Me.rbtnWindows.TabIndex = 2
        Me.rbtnWindows.Text = "Windows Print"
        '
        'lblNoOfCopies
        '
        Me.lblNoOfCopies.Location = New System.Drawing.Point(24, 64)
        Me.lblNoOfCopies.Name = "lblNoOfCopies"
        Me.lblNoOfCopies.TabIndex = 0
        Me.lblNoOfCopies.Text = "No. of Copies"
        Me.lblNoOfCopies.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNoOfCopies
        '
        Me.txtNoOfCopies.Location = New System.Drawing.Point(136, 64)
        Me.txtNoOfCopies.Name = "txtNoOfCopies"
        Me.txtNoOfCopies.Size = New System.Drawing.Size(40, 20)
        Me.txtNoOfCopies.TabIndex = 3
        Me.txtNoOfCopies.Text = ""
        Me.txtNoOfCopies.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(16, 104)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Print"
        '
        'btnPreview
        '
        Me.btnPreview.Location = New System.Drawing.Point(104, 104)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.TabIndex = 5
        Me.btnPreview.Text = "Preview"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(192, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnWindows)
        Me.GroupBox1.Controls.Add(Me.rbtnDos)
        Me.GroupBox1.Controls.Add(Me.lblNoOfCopies)
        Me.GroupBox1.Controls.Add(Me.txtNoOfCopies)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.btnPreview)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 136)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Print Options"
        '
        'frmPrintSetting
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 149)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrintSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PrintOut Setting"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
