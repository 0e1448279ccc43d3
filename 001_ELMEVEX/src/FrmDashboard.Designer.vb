Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDashboard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDashboard))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.BtnRefresh = New System.Windows.Forms.Button
        Me.DtpToDate = New System.Windows.Forms.DateTimePicker
        Me.DtpFromDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.panel3 = New System.Windows.Forms.Panel
        Me.LblPaid = New System.Windows.Forms.Label
        Me.LblReceived = New System.Windows.Forms.Label
        Me.panel14 = New System.Windows.Forms.Panel
        Me.label4 = New System.Windows.Forms.Label
        Me.panel4 = New System.Windows.Forms.Panel
        Me.LblPendingPur = New System.Windows.Forms.Label
        Me.LblPendingSales = New System.Windows.Forms.Label
        Me.panel13 = New System.Windows.Forms.Panel
        Me.label3 = New System.Windows.Forms.Label
        Me.panel5 = New System.Windows.Forms.Panel
        Me.LblPOValue = New System.Windows.Forms.Label
        Me.LblPOOrdered = New System.Windows.Forms.Label
        Me.panel12 = New System.Windows.Forms.Panel
        Me.label2 = New System.Windows.Forms.Label
        Me.PanelMaster = New System.Windows.Forms.Panel
        Me.LabelProfit = New System.Windows.Forms.Label
        Me.LabelSIAmount = New System.Windows.Forms.Label
        Me.LabelSICount = New System.Windows.Forms.Label
        Me.panel11 = New System.Windows.Forms.Panel
        Me.labelSupplier = New System.Windows.Forms.Label
        Me.PanelTransaction = New System.Windows.Forms.Panel
        Me.LabelSODDC = New System.Windows.Forms.Label
        Me.LabelBill = New System.Windows.Forms.Label
        Me.LabelDC = New System.Windows.Forms.Label
        Me.panel10 = New System.Windows.Forms.Panel
        Me.labelTransaction = New System.Windows.Forms.Label
        Me.PanelMRP = New System.Windows.Forms.Panel
        Me.LabelSOAmount = New System.Windows.Forms.Label
        Me.LabelSOCount = New System.Windows.Forms.Label
        Me.panel17 = New System.Windows.Forms.Panel
        Me.labelMRP = New System.Windows.Forms.Label
        Me.panel18 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.LblWelcome = New System.Windows.Forms.Label
        Me.LblName = New System.Windows.Forms.Label
        Me.panel2 = New System.Windows.Forms.Panel
        Me.label1 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.panel4.SuspendLayout()
        Me.panel5.SuspendLayout()
        Me.PanelMaster.SuspendLayout()
        Me.PanelTransaction.SuspendLayout()
        Me.PanelMRP.SuspendLayout()
        Me.panel18.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.BtnRefresh)
        Me.Panel1.Controls.Add(Me.DtpToDate)
        Me.Panel1.Controls.Add(Me.DtpFromDate)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.panel3)
        Me.Panel1.Controls.Add(Me.panel4)
        Me.Panel1.Controls.Add(Me.panel5)
        Me.Panel1.Controls.Add(Me.PanelMaster)
        Me.Panel1.Controls.Add(Me.PanelTransaction)
        Me.Panel1.Controls.Add(Me.PanelMRP)
        Me.Panel1.Controls.Add(Me.panel18)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(635, 456)
        Me.Panel1.TabIndex = 0
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRefresh.Location = New System.Drawing.Point(553, 61)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(75, 25)
        Me.BtnRefresh.TabIndex = 136
        Me.BtnRefresh.Text = "Refresh"
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'DtpToDate
        '
        Me.DtpToDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpToDate.Location = New System.Drawing.Point(433, 61)
        Me.DtpToDate.Name = "DtpToDate"
        Me.DtpToDate.Size = New System.Drawing.Size(114, 25)
        Me.DtpToDate.TabIndex = 135
        '
        'DtpFromDate
        '
        Me.DtpFromDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpFromDate.Location = New System.Drawing.Point(250, 61)
        Me.DtpFromDate.Name = "DtpFromDate"
        Me.DtpFromDate.Size = New System.Drawing.Size(114, 25)
        Me.DtpFromDate.TabIndex = 134
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(372, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 17)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "To Date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(161, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 17)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "From Date"
        '
        'panel3
        '
        Me.panel3.BackColor = System.Drawing.Color.CadetBlue
        Me.panel3.Controls.Add(Me.LblPaid)
        Me.panel3.Controls.Add(Me.LblReceived)
        Me.panel3.Controls.Add(Me.panel14)
        Me.panel3.Controls.Add(Me.label4)
        Me.panel3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.panel3.Location = New System.Drawing.Point(422, 284)
        Me.panel3.Name = "panel3"
        Me.panel3.Size = New System.Drawing.Size(200, 161)
        Me.panel3.TabIndex = 131
        '
        'LblPaid
        '
        Me.LblPaid.AutoSize = True
        Me.LblPaid.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblPaid.ForeColor = System.Drawing.Color.Yellow
        Me.LblPaid.Location = New System.Drawing.Point(13, 103)
        Me.LblPaid.Name = "LblPaid"
        Me.LblPaid.Size = New System.Drawing.Size(18, 20)
        Me.LblPaid.TabIndex = 12
        Me.LblPaid.Text = "0"
        Me.LblPaid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblReceived
        '
        Me.LblReceived.AutoSize = True
        Me.LblReceived.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblReceived.ForeColor = System.Drawing.Color.Yellow
        Me.LblReceived.Location = New System.Drawing.Point(13, 65)
        Me.LblReceived.Name = "LblReceived"
        Me.LblReceived.Size = New System.Drawing.Size(18, 20)
        Me.LblReceived.TabIndex = 11
        Me.LblReceived.Text = "0"
        Me.LblReceived.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel14
        '
        Me.panel14.BackgroundImage = CType(resources.GetObject("panel14.BackgroundImage"), System.Drawing.Image)
        Me.panel14.Location = New System.Drawing.Point(7, 0)
        Me.panel14.Name = "panel14"
        Me.panel14.Size = New System.Drawing.Size(50, 52)
        Me.panel14.TabIndex = 9
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4.ForeColor = System.Drawing.Color.White
        Me.label4.Location = New System.Drawing.Point(56, 1)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(146, 33)
        Me.label4.TabIndex = 6
        Me.label4.Text = "Payment Receipt Detail"
        '
        'panel4
        '
        Me.panel4.BackColor = System.Drawing.Color.LightCoral
        Me.panel4.Controls.Add(Me.LblPendingPur)
        Me.panel4.Controls.Add(Me.LblPendingSales)
        Me.panel4.Controls.Add(Me.panel13)
        Me.panel4.Controls.Add(Me.label3)
        Me.panel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.panel4.Location = New System.Drawing.Point(218, 284)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(200, 161)
        Me.panel4.TabIndex = 130
        '
        'LblPendingPur
        '
        Me.LblPendingPur.AutoSize = True
        Me.LblPendingPur.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblPendingPur.ForeColor = System.Drawing.Color.Yellow
        Me.LblPendingPur.Location = New System.Drawing.Point(12, 103)
        Me.LblPendingPur.Name = "LblPendingPur"
        Me.LblPendingPur.Size = New System.Drawing.Size(18, 20)
        Me.LblPendingPur.TabIndex = 11
        Me.LblPendingPur.Text = "0"
        Me.LblPendingPur.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPendingSales
        '
        Me.LblPendingSales.AutoSize = True
        Me.LblPendingSales.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblPendingSales.ForeColor = System.Drawing.Color.Yellow
        Me.LblPendingSales.Location = New System.Drawing.Point(12, 65)
        Me.LblPendingSales.Name = "LblPendingSales"
        Me.LblPendingSales.Size = New System.Drawing.Size(18, 20)
        Me.LblPendingSales.TabIndex = 10
        Me.LblPendingSales.Text = "0"
        Me.LblPendingSales.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel13
        '
        Me.panel13.BackgroundImage = CType(resources.GetObject("panel13.BackgroundImage"), System.Drawing.Image)
        Me.panel13.Location = New System.Drawing.Point(2, 0)
        Me.panel13.Name = "panel13"
        Me.panel13.Size = New System.Drawing.Size(60, 44)
        Me.panel13.TabIndex = 9
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label3.ForeColor = System.Drawing.Color.White
        Me.label3.Location = New System.Drawing.Point(65, 2)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(137, 20)
        Me.label3.TabIndex = 6
        Me.label3.Text = "Outstanding Detail"
        '
        'panel5
        '
        Me.panel5.BackColor = System.Drawing.Color.SandyBrown
        Me.panel5.Controls.Add(Me.LblPOValue)
        Me.panel5.Controls.Add(Me.LblPOOrdered)
        Me.panel5.Controls.Add(Me.panel12)
        Me.panel5.Controls.Add(Me.label2)
        Me.panel5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.panel5.Location = New System.Drawing.Point(14, 284)
        Me.panel5.Name = "panel5"
        Me.panel5.Size = New System.Drawing.Size(200, 161)
        Me.panel5.TabIndex = 129
        '
        'LblPOValue
        '
        Me.LblPOValue.AutoSize = True
        Me.LblPOValue.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblPOValue.ForeColor = System.Drawing.Color.Yellow
        Me.LblPOValue.Location = New System.Drawing.Point(11, 103)
        Me.LblPOValue.Name = "LblPOValue"
        Me.LblPOValue.Size = New System.Drawing.Size(18, 20)
        Me.LblPOValue.TabIndex = 10
        Me.LblPOValue.Text = "0"
        Me.LblPOValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPOOrdered
        '
        Me.LblPOOrdered.AutoSize = True
        Me.LblPOOrdered.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LblPOOrdered.ForeColor = System.Drawing.Color.Yellow
        Me.LblPOOrdered.Location = New System.Drawing.Point(11, 65)
        Me.LblPOOrdered.Name = "LblPOOrdered"
        Me.LblPOOrdered.Size = New System.Drawing.Size(18, 20)
        Me.LblPOOrdered.TabIndex = 9
        Me.LblPOOrdered.Text = "0"
        Me.LblPOOrdered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel12
        '
        Me.panel12.BackgroundImage = CType(resources.GetObject("panel12.BackgroundImage"), System.Drawing.Image)
        Me.panel12.Location = New System.Drawing.Point(4, 0)
        Me.panel12.Name = "panel12"
        Me.panel12.Size = New System.Drawing.Size(50, 52)
        Me.panel12.TabIndex = 8
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.White
        Me.label2.Location = New System.Drawing.Point(56, 1)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(137, 20)
        Me.label2.TabIndex = 5
        Me.label2.Text = "Purchase Order Details"
        '
        'PanelMaster
        '
        Me.PanelMaster.BackColor = System.Drawing.Color.Sienna
        Me.PanelMaster.Controls.Add(Me.LabelProfit)
        Me.PanelMaster.Controls.Add(Me.LabelSIAmount)
        Me.PanelMaster.Controls.Add(Me.LabelSICount)
        Me.PanelMaster.Controls.Add(Me.panel11)
        Me.PanelMaster.Controls.Add(Me.labelSupplier)
        Me.PanelMaster.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PanelMaster.Location = New System.Drawing.Point(422, 102)
        Me.PanelMaster.Name = "PanelMaster"
        Me.PanelMaster.Size = New System.Drawing.Size(200, 164)
        Me.PanelMaster.TabIndex = 128
        '
        'LabelProfit
        '
        Me.LabelProfit.AutoSize = True
        Me.LabelProfit.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProfit.ForeColor = System.Drawing.Color.Yellow
        Me.LabelProfit.Location = New System.Drawing.Point(5, 136)
        Me.LabelProfit.Name = "LabelProfit"
        Me.LabelProfit.Size = New System.Drawing.Size(18, 20)
        Me.LabelProfit.TabIndex = 17
        Me.LabelProfit.Text = "0"
        Me.LabelProfit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSIAmount
        '
        Me.LabelSIAmount.AutoSize = True
        Me.LabelSIAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSIAmount.ForeColor = System.Drawing.Color.Yellow
        Me.LabelSIAmount.Location = New System.Drawing.Point(5, 109)
        Me.LabelSIAmount.Name = "LabelSIAmount"
        Me.LabelSIAmount.Size = New System.Drawing.Size(18, 20)
        Me.LabelSIAmount.TabIndex = 16
        Me.LabelSIAmount.Text = "0"
        Me.LabelSIAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSICount
        '
        Me.LabelSICount.AutoSize = True
        Me.LabelSICount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSICount.ForeColor = System.Drawing.Color.Yellow
        Me.LabelSICount.Location = New System.Drawing.Point(5, 83)
        Me.LabelSICount.Name = "LabelSICount"
        Me.LabelSICount.Size = New System.Drawing.Size(18, 20)
        Me.LabelSICount.TabIndex = 15
        Me.LabelSICount.Text = "0"
        Me.LabelSICount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel11
        '
        Me.panel11.BackgroundImage = CType(resources.GetObject("panel11.BackgroundImage"), System.Drawing.Image)
        Me.panel11.Location = New System.Drawing.Point(7, 15)
        Me.panel11.Name = "panel11"
        Me.panel11.Size = New System.Drawing.Size(50, 51)
        Me.panel11.TabIndex = 7
        '
        'labelSupplier
        '
        Me.labelSupplier.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSupplier.ForeColor = System.Drawing.Color.White
        Me.labelSupplier.Location = New System.Drawing.Point(63, 9)
        Me.labelSupplier.Name = "labelSupplier"
        Me.labelSupplier.Size = New System.Drawing.Size(137, 20)
        Me.labelSupplier.TabIndex = 6
        Me.labelSupplier.Text = "Sales Invoice Detail"
        '
        'PanelTransaction
        '
        Me.PanelTransaction.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.PanelTransaction.Controls.Add(Me.LabelSODDC)
        Me.PanelTransaction.Controls.Add(Me.LabelBill)
        Me.PanelTransaction.Controls.Add(Me.LabelDC)
        Me.PanelTransaction.Controls.Add(Me.panel10)
        Me.PanelTransaction.Controls.Add(Me.labelTransaction)
        Me.PanelTransaction.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PanelTransaction.Location = New System.Drawing.Point(218, 102)
        Me.PanelTransaction.Name = "PanelTransaction"
        Me.PanelTransaction.Size = New System.Drawing.Size(200, 164)
        Me.PanelTransaction.TabIndex = 127
        '
        'LabelSODDC
        '
        Me.LabelSODDC.AutoSize = True
        Me.LabelSODDC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSODDC.ForeColor = System.Drawing.Color.Yellow
        Me.LabelSODDC.Location = New System.Drawing.Point(14, 83)
        Me.LabelSODDC.Name = "LabelSODDC"
        Me.LabelSODDC.Size = New System.Drawing.Size(18, 20)
        Me.LabelSODDC.TabIndex = 16
        Me.LabelSODDC.Text = "0"
        Me.LabelSODDC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBill
        '
        Me.LabelBill.AutoSize = True
        Me.LabelBill.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBill.ForeColor = System.Drawing.Color.Yellow
        Me.LabelBill.Location = New System.Drawing.Point(14, 136)
        Me.LabelBill.Name = "LabelBill"
        Me.LabelBill.Size = New System.Drawing.Size(18, 20)
        Me.LabelBill.TabIndex = 15
        Me.LabelBill.Text = "0"
        Me.LabelBill.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDC
        '
        Me.LabelDC.AutoSize = True
        Me.LabelDC.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDC.ForeColor = System.Drawing.Color.Yellow
        Me.LabelDC.Location = New System.Drawing.Point(14, 109)
        Me.LabelDC.Name = "LabelDC"
        Me.LabelDC.Size = New System.Drawing.Size(18, 20)
        Me.LabelDC.TabIndex = 14
        Me.LabelDC.Text = "0"
        Me.LabelDC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel10
        '
        Me.panel10.BackgroundImage = CType(resources.GetObject("panel10.BackgroundImage"), System.Drawing.Image)
        Me.panel10.Location = New System.Drawing.Point(2, 17)
        Me.panel10.Name = "panel10"
        Me.panel10.Size = New System.Drawing.Size(50, 52)
        Me.panel10.TabIndex = 6
        '
        'labelTransaction
        '
        Me.labelTransaction.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTransaction.ForeColor = System.Drawing.Color.White
        Me.labelTransaction.Location = New System.Drawing.Point(60, 9)
        Me.labelTransaction.Name = "labelTransaction"
        Me.labelTransaction.Size = New System.Drawing.Size(137, 20)
        Me.labelTransaction.TabIndex = 5
        Me.labelTransaction.Text = "Sales Order Status"
        '
        'PanelMRP
        '
        Me.PanelMRP.BackColor = System.Drawing.Color.SteelBlue
        Me.PanelMRP.Controls.Add(Me.LabelSOAmount)
        Me.PanelMRP.Controls.Add(Me.LabelSOCount)
        Me.PanelMRP.Controls.Add(Me.panel17)
        Me.PanelMRP.Controls.Add(Me.labelMRP)
        Me.PanelMRP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PanelMRP.Location = New System.Drawing.Point(14, 102)
        Me.PanelMRP.Name = "PanelMRP"
        Me.PanelMRP.Size = New System.Drawing.Size(200, 164)
        Me.PanelMRP.TabIndex = 126
        '
        'LabelSOAmount
        '
        Me.LabelSOAmount.AutoSize = True
        Me.LabelSOAmount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSOAmount.ForeColor = System.Drawing.Color.Yellow
        Me.LabelSOAmount.Location = New System.Drawing.Point(11, 119)
        Me.LabelSOAmount.Name = "LabelSOAmount"
        Me.LabelSOAmount.Size = New System.Drawing.Size(18, 20)
        Me.LabelSOAmount.TabIndex = 14
        Me.LabelSOAmount.Text = "0"
        Me.LabelSOAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSOCount
        '
        Me.LabelSOCount.AutoSize = True
        Me.LabelSOCount.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSOCount.ForeColor = System.Drawing.Color.Yellow
        Me.LabelSOCount.Location = New System.Drawing.Point(11, 83)
        Me.LabelSOCount.Name = "LabelSOCount"
        Me.LabelSOCount.Size = New System.Drawing.Size(18, 20)
        Me.LabelSOCount.TabIndex = 13
        Me.LabelSOCount.Text = "0"
        Me.LabelSOCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panel17
        '
        Me.panel17.BackgroundImage = CType(resources.GetObject("panel17.BackgroundImage"), System.Drawing.Image)
        Me.panel17.Location = New System.Drawing.Point(4, 15)
        Me.panel17.Name = "panel17"
        Me.panel17.Size = New System.Drawing.Size(50, 52)
        Me.panel17.TabIndex = 12
        '
        'labelMRP
        '
        Me.labelMRP.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMRP.ForeColor = System.Drawing.Color.White
        Me.labelMRP.Location = New System.Drawing.Point(56, 9)
        Me.labelMRP.Name = "labelMRP"
        Me.labelMRP.Size = New System.Drawing.Size(137, 20)
        Me.labelMRP.TabIndex = 4
        Me.labelMRP.Text = "Sales Order Detail"
        '
        'panel18
        '
        Me.panel18.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel18.Controls.Add(Me.PictureBox2)
        Me.panel18.Controls.Add(Me.LblWelcome)
        Me.panel18.Controls.Add(Me.LblName)
        Me.panel18.Controls.Add(Me.panel2)
        Me.panel18.Controls.Add(Me.label1)
        Me.panel18.Location = New System.Drawing.Point(-2, -3)
        Me.panel18.Name = "panel18"
        Me.panel18.Size = New System.Drawing.Size(645, 58)
        Me.panel18.TabIndex = 125
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(608, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(17, 19)
        Me.PictureBox2.TabIndex = 126
        Me.PictureBox2.TabStop = False
        '
        'LblWelcome
        '
        Me.LblWelcome.AutoSize = True
        Me.LblWelcome.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LblWelcome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWelcome.ForeColor = System.Drawing.Color.Black
        Me.LblWelcome.Location = New System.Drawing.Point(526, 17)
        Me.LblWelcome.Name = "LblWelcome"
        Me.LblWelcome.Size = New System.Drawing.Size(57, 15)
        Me.LblWelcome.TabIndex = 125
        Me.LblWelcome.Text = "Welcome"
        Me.LblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblName
        '
        Me.LblName.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LblName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblName.ForeColor = System.Drawing.Color.Black
        Me.LblName.Location = New System.Drawing.Point(216, 38)
        Me.LblName.Name = "LblName"
        Me.LblName.Size = New System.Drawing.Size(370, 15)
        Me.LblName.TabIndex = 124
        Me.LblName.Text = "Welcome"
        Me.LblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.panel2.BackgroundImage = CType(resources.GetObject("panel2.BackgroundImage"), System.Drawing.Image)
        Me.panel2.Location = New System.Drawing.Point(589, 18)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(32, 33)
        Me.panel2.TabIndex = 2
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.label1.Font = New System.Drawing.Font("Trebuchet MS", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.ForeColor = System.Drawing.Color.Black
        Me.label1.Location = New System.Drawing.Point(3, 5)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(192, 46)
        Me.label1.TabIndex = 1
        Me.label1.Text = "Dashboard"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Location = New System.Drawing.Point(-2, 53)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(635, 41)
        Me.Panel6.TabIndex = 137
        '
        'FrmDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 456)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmDashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmDashboard"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.panel3.ResumeLayout(False)
        Me.panel3.PerformLayout()
        Me.panel4.ResumeLayout(False)
        Me.panel4.PerformLayout()
        Me.panel5.ResumeLayout(False)
        Me.panel5.PerformLayout()
        Me.PanelMaster.ResumeLayout(False)
        Me.PanelMaster.PerformLayout()
        Me.PanelTransaction.ResumeLayout(False)
        Me.PanelTransaction.PerformLayout()
        Me.PanelMRP.ResumeLayout(False)
        Me.PanelMRP.PerformLayout()
        Me.panel18.ResumeLayout(False)
        Me.panel18.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents panel18 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Private WithEvents LblWelcome As System.Windows.Forms.Label
    Private WithEvents LblName As System.Windows.Forms.Label
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Private WithEvents LblReceived As System.Windows.Forms.Label
    Private WithEvents panel14 As System.Windows.Forms.Panel
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents panel4 As System.Windows.Forms.Panel
    Private WithEvents LblPendingSales As System.Windows.Forms.Label
    Private WithEvents panel13 As System.Windows.Forms.Panel
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents panel5 As System.Windows.Forms.Panel
    Private WithEvents LblPOOrdered As System.Windows.Forms.Label
    Private WithEvents panel12 As System.Windows.Forms.Panel
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents PanelMaster As System.Windows.Forms.Panel
    Private WithEvents panel11 As System.Windows.Forms.Panel
    Private WithEvents labelSupplier As System.Windows.Forms.Label
    Private WithEvents PanelTransaction As System.Windows.Forms.Panel
    Private WithEvents panel10 As System.Windows.Forms.Panel
    Private WithEvents labelTransaction As System.Windows.Forms.Label
    Private WithEvents PanelMRP As System.Windows.Forms.Panel
    Private WithEvents panel17 As System.Windows.Forms.Panel
    Private WithEvents labelMRP As System.Windows.Forms.Label
    Friend WithEvents DtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DtpToDate As System.Windows.Forms.DateTimePicker
    Private WithEvents LabelSOAmount As System.Windows.Forms.Label
    Private WithEvents LabelSOCount As System.Windows.Forms.Label
    Private WithEvents LabelBill As System.Windows.Forms.Label
    Private WithEvents LabelDC As System.Windows.Forms.Label
    Private WithEvents LabelSODDC As System.Windows.Forms.Label
    Private WithEvents LabelSIAmount As System.Windows.Forms.Label
    Private WithEvents LabelSICount As System.Windows.Forms.Label
    Private WithEvents LabelProfit As System.Windows.Forms.Label
    Private WithEvents LblPOValue As System.Windows.Forms.Label
    Private WithEvents LblPendingPur As System.Windows.Forms.Label
    Private WithEvents LblPaid As System.Windows.Forms.Label
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
End Class
End Namespace
