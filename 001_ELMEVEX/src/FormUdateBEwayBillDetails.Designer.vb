Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormUdateBEwayBillDetails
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RBSales = New System.Windows.Forms.RadioButton()
        Me.RBDC = New System.Windows.Forms.RadioButton()
        Me.TxtEwbno = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Labelplaceofchange = New System.Windows.Forms.Label()
        Me.LabelDocDate = New System.Windows.Forms.Label()
        Me.LabelDocNo = New System.Windows.Forms.Label()
        Me.LabelReason = New System.Windows.Forms.Label()
        Me.LabelVehno = New System.Windows.Forms.Label()
        Me.ComboBoxReason = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CmbState = New System.Windows.Forms.ComboBox()
        Me.txtStateCode = New System.Windows.Forms.TextBox()
        Me.CmbCity = New System.Windows.Forms.ComboBox()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdChange = New System.Windows.Forms.Button()
        Me.lblvehicletype = New System.Windows.Forms.Label()
        Me.lblvehicleno = New System.Windows.Forms.Label()
        Me.txtboxvehicleno = New System.Windows.Forms.TextBox()
        Me.Dtptrans = New System.Windows.Forms.DateTimePicker()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.lbldocumentno = New System.Windows.Forms.Label()
        Me.lbldistsnce = New System.Windows.Forms.Label()
        Me.lbltransmode = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbliransid = New System.Windows.Forms.Label()
        Me.txtboxdocno = New System.Windows.Forms.TextBox()
        Me.txtboxtransmode = New System.Windows.Forms.ComboBox()
        Me.txtboxvehicletype = New System.Windows.Forms.ComboBox()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkactivetrans = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.PanelType = New System.Windows.Forms.Panel()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelCaption)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(677, 35)
        Me.Panel1.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(214, 6)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LabelCaption.Size = New System.Drawing.Size(191, 21)
        Me.LabelCaption.TabIndex = 1
        Me.LabelCaption.Text = "Update Part-B / Vehicle "
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RBSales)
        Me.Panel2.Controls.Add(Me.RBDC)
        Me.Panel2.Controls.Add(Me.TxtEwbno)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.TxtName)
        Me.Panel2.Controls.Add(Me.txtCode)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.chkactivetrans)
        Me.Panel2.Controls.Add(Me.Label42)
        Me.Panel2.Controls.Add(Me.PanelType)
        Me.Panel2.Location = New System.Drawing.Point(1, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(676, 267)
        Me.Panel2.TabIndex = 1
        '
        'RBSales
        '
        Me.RBSales.AutoSize = True
        Me.RBSales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSales.Location = New System.Drawing.Point(55, 14)
        Me.RBSales.Name = "RBSales"
        Me.RBSales.Size = New System.Drawing.Size(102, 17)
        Me.RBSales.TabIndex = 47
        Me.RBSales.TabStop = True
        Me.RBSales.Text = "Sales Invoice"
        Me.RBSales.UseVisualStyleBackColor = True
        '
        'RBDC
        '
        Me.RBDC.AutoSize = True
        Me.RBDC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBDC.Location = New System.Drawing.Point(13, 14)
        Me.RBDC.Name = "RBDC"
        Me.RBDC.Size = New System.Drawing.Size(42, 17)
        Me.RBDC.TabIndex = 48
        Me.RBDC.TabStop = True
        Me.RBDC.Text = "DC"
        Me.RBDC.UseVisualStyleBackColor = True
        '
        'TxtEwbno
        '
        Me.TxtEwbno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEwbno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtEwbno.Location = New System.Drawing.Point(445, 13)
        Me.TxtEwbno.MaxLength = 100
        Me.TxtEwbno.Name = "TxtEwbno"
        Me.TxtEwbno.ReadOnly = True
        Me.TxtEwbno.Size = New System.Drawing.Size(218, 21)
        Me.TxtEwbno.TabIndex = 46
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label2.Location = New System.Drawing.Point(483, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "IRN"
        Me.Label2.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Labelplaceofchange)
        Me.GroupBox2.Controls.Add(Me.LabelDocDate)
        Me.GroupBox2.Controls.Add(Me.LabelDocNo)
        Me.GroupBox2.Controls.Add(Me.LabelReason)
        Me.GroupBox2.Controls.Add(Me.LabelVehno)
        Me.GroupBox2.Controls.Add(Me.ComboBoxReason)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.CmbState)
        Me.GroupBox2.Controls.Add(Me.txtStateCode)
        Me.GroupBox2.Controls.Add(Me.CmbCity)
        Me.GroupBox2.Controls.Add(Me.txtRemarks)
        Me.GroupBox2.Controls.Add(Me.cmdExit)
        Me.GroupBox2.Controls.Add(Me.cmdClear)
        Me.GroupBox2.Controls.Add(Me.cmdChange)
        Me.GroupBox2.Controls.Add(Me.lblvehicletype)
        Me.GroupBox2.Controls.Add(Me.lblvehicleno)
        Me.GroupBox2.Controls.Add(Me.txtboxvehicleno)
        Me.GroupBox2.Controls.Add(Me.Dtptrans)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.lbldocumentno)
        Me.GroupBox2.Controls.Add(Me.lbldistsnce)
        Me.GroupBox2.Controls.Add(Me.lbltransmode)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lbliransid)
        Me.GroupBox2.Controls.Add(Me.txtboxdocno)
        Me.GroupBox2.Controls.Add(Me.txtboxtransmode)
        Me.GroupBox2.Controls.Add(Me.txtboxvehicletype)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 44)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(669, 219)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "UPDATE VEHICLE NO"
        '
        'Labelplaceofchange
        '
        Me.Labelplaceofchange.BackColor = System.Drawing.Color.Transparent
        Me.Labelplaceofchange.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labelplaceofchange.ForeColor = System.Drawing.Color.Red
        Me.Labelplaceofchange.Location = New System.Drawing.Point(107, 103)
        Me.Labelplaceofchange.Name = "Labelplaceofchange"
        Me.Labelplaceofchange.Size = New System.Drawing.Size(13, 20)
        Me.Labelplaceofchange.TabIndex = 125
        Me.Labelplaceofchange.Text = "*"
        Me.Labelplaceofchange.Visible = False
        '
        'LabelDocDate
        '
        Me.LabelDocDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDocDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDocDate.ForeColor = System.Drawing.Color.Red
        Me.LabelDocDate.Location = New System.Drawing.Point(425, 15)
        Me.LabelDocDate.Name = "LabelDocDate"
        Me.LabelDocDate.Size = New System.Drawing.Size(13, 20)
        Me.LabelDocDate.TabIndex = 124
        Me.LabelDocDate.Text = "*"
        Me.LabelDocDate.Visible = False
        '
        'LabelDocNo
        '
        Me.LabelDocNo.BackColor = System.Drawing.Color.Transparent
        Me.LabelDocNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDocNo.ForeColor = System.Drawing.Color.Red
        Me.LabelDocNo.Location = New System.Drawing.Point(425, 46)
        Me.LabelDocNo.Name = "LabelDocNo"
        Me.LabelDocNo.Size = New System.Drawing.Size(13, 20)
        Me.LabelDocNo.TabIndex = 123
        Me.LabelDocNo.Text = "*"
        Me.LabelDocNo.Visible = False
        '
        'LabelReason
        '
        Me.LabelReason.BackColor = System.Drawing.Color.Transparent
        Me.LabelReason.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelReason.ForeColor = System.Drawing.Color.Red
        Me.LabelReason.Location = New System.Drawing.Point(424, 70)
        Me.LabelReason.Name = "LabelReason"
        Me.LabelReason.Size = New System.Drawing.Size(13, 20)
        Me.LabelReason.TabIndex = 122
        Me.LabelReason.Text = "*"
        Me.LabelReason.Visible = False
        '
        'LabelVehno
        '
        Me.LabelVehno.BackColor = System.Drawing.Color.Transparent
        Me.LabelVehno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVehno.ForeColor = System.Drawing.Color.Red
        Me.LabelVehno.Location = New System.Drawing.Point(107, 76)
        Me.LabelVehno.Name = "LabelVehno"
        Me.LabelVehno.Size = New System.Drawing.Size(13, 20)
        Me.LabelVehno.TabIndex = 121
        Me.LabelVehno.Text = "*"
        Me.LabelVehno.Visible = False
        '
        'ComboBoxReason
        '
        Me.ComboBoxReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxReason.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxReason.FormattingEnabled = True
        Me.ComboBoxReason.Items.AddRange(New Object() {"--Select Reason--", "Due to Break Down ", "Due to Transshipment", "Other", "First Time"})
        Me.ComboBoxReason.Location = New System.Drawing.Point(442, 72)
        Me.ComboBoxReason.Name = "ComboBoxReason"
        Me.ComboBoxReason.Size = New System.Drawing.Size(190, 23)
        Me.ComboBoxReason.TabIndex = 120
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label5.Location = New System.Drawing.Point(338, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 15)
        Me.Label5.TabIndex = 119
        Me.Label5.Text = "Reasons"
        '
        'CmbState
        '
        Me.CmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CmbState.FormattingEnabled = True
        Me.CmbState.Location = New System.Drawing.Point(167, 131)
        Me.CmbState.Name = "CmbState"
        Me.CmbState.Size = New System.Drawing.Size(151, 23)
        Me.CmbState.TabIndex = 117
        '
        'txtStateCode
        '
        Me.txtStateCode.BackColor = System.Drawing.SystemColors.Info
        Me.txtStateCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStateCode.Enabled = False
        Me.txtStateCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtStateCode.Location = New System.Drawing.Point(126, 132)
        Me.txtStateCode.MaxLength = 50
        Me.txtStateCode.Name = "txtStateCode"
        Me.txtStateCode.Size = New System.Drawing.Size(35, 21)
        Me.txtStateCode.TabIndex = 118
        '
        'CmbCity
        '
        Me.CmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCity.FormattingEnabled = True
        Me.CmbCity.Location = New System.Drawing.Point(126, 102)
        Me.CmbCity.Name = "CmbCity"
        Me.CmbCity.Size = New System.Drawing.Size(192, 23)
        Me.CmbCity.TabIndex = 116
        '
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(441, 100)
        Me.txtRemarks.MaxLength = 200
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(191, 63)
        Me.txtRemarks.TabIndex = 45
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.Transparent
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdExit.ForeColor = System.Drawing.Color.Black
        Me.cmdExit.Location = New System.Drawing.Point(291, 173)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 28)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.Color.Transparent
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdClear.ForeColor = System.Drawing.Color.Black
        Me.cmdClear.Location = New System.Drawing.Point(205, 173)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 28)
        Me.cmdClear.TabIndex = 1
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdChange
        '
        Me.cmdChange.BackColor = System.Drawing.Color.Transparent
        Me.cmdChange.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmdChange.ForeColor = System.Drawing.Color.Black
        Me.cmdChange.Location = New System.Drawing.Point(121, 173)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.Size = New System.Drawing.Size(75, 28)
        Me.cmdChange.TabIndex = 0
        Me.cmdChange.Text = "Update"
        Me.cmdChange.UseVisualStyleBackColor = False
        '
        'lblvehicletype
        '
        Me.lblvehicletype.AutoSize = True
        Me.lblvehicletype.BackColor = System.Drawing.Color.Transparent
        Me.lblvehicletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblvehicletype.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblvehicletype.Location = New System.Drawing.Point(9, 47)
        Me.lblvehicletype.Name = "lblvehicletype"
        Me.lblvehicletype.Size = New System.Drawing.Size(76, 15)
        Me.lblvehicletype.TabIndex = 26
        Me.lblvehicletype.Text = "Vehicle Type"
        '
        'lblvehicleno
        '
        Me.lblvehicleno.AutoSize = True
        Me.lblvehicleno.BackColor = System.Drawing.Color.Transparent
        Me.lblvehicleno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lblvehicleno.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lblvehicleno.Location = New System.Drawing.Point(8, 77)
        Me.lblvehicleno.Name = "lblvehicleno"
        Me.lblvehicleno.Size = New System.Drawing.Size(66, 15)
        Me.lblvehicleno.TabIndex = 25
        Me.lblvehicleno.Text = "Vehicle No"
        '
        'txtboxvehicleno
        '
        Me.txtboxvehicleno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxvehicleno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxvehicleno.Location = New System.Drawing.Point(126, 75)
        Me.txtboxvehicleno.MaxLength = 20
        Me.txtboxvehicleno.Name = "txtboxvehicleno"
        Me.txtboxvehicleno.Size = New System.Drawing.Size(191, 21)
        Me.txtboxvehicleno.TabIndex = 23
        '
        'Dtptrans
        '
        Me.Dtptrans.CustomFormat = "dd/MM/yyyy"
        Me.Dtptrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dtptrans.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Dtptrans.Location = New System.Drawing.Point(442, 14)
        Me.Dtptrans.Name = "Dtptrans"
        Me.Dtptrans.Size = New System.Drawing.Size(139, 21)
        Me.Dtptrans.TabIndex = 22
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label43.Location = New System.Drawing.Point(337, 19)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(92, 15)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "Trans Doc Date"
        '
        'lbldocumentno
        '
        Me.lbldocumentno.AutoSize = True
        Me.lbldocumentno.BackColor = System.Drawing.Color.Transparent
        Me.lbldocumentno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbldocumentno.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lbldocumentno.Location = New System.Drawing.Point(337, 47)
        Me.lbldocumentno.Name = "lbldocumentno"
        Me.lbldocumentno.Size = New System.Drawing.Size(82, 15)
        Me.lbldocumentno.TabIndex = 19
        Me.lbldocumentno.Text = "Trans Doc No"
        '
        'lbldistsnce
        '
        Me.lbldistsnce.AutoSize = True
        Me.lbldistsnce.BackColor = System.Drawing.Color.Transparent
        Me.lbldistsnce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbldistsnce.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lbldistsnce.Location = New System.Drawing.Point(339, 110)
        Me.lbldistsnce.Name = "lbldistsnce"
        Me.lbldistsnce.Size = New System.Drawing.Size(57, 15)
        Me.lbldistsnce.TabIndex = 18
        Me.lbldistsnce.Text = "Remarks"
        '
        'lbltransmode
        '
        Me.lbltransmode.AutoSize = True
        Me.lbltransmode.BackColor = System.Drawing.Color.Transparent
        Me.lbltransmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbltransmode.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lbltransmode.Location = New System.Drawing.Point(8, 18)
        Me.lbltransmode.Name = "lbltransmode"
        Me.lbltransmode.Size = New System.Drawing.Size(73, 15)
        Me.lbltransmode.TabIndex = 17
        Me.lbltransmode.Text = "Trans Mode"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label4.Location = New System.Drawing.Point(8, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "From State"
        '
        'lbliransid
        '
        Me.lbliransid.AutoSize = True
        Me.lbliransid.BackColor = System.Drawing.Color.Transparent
        Me.lbliransid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbliransid.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.lbliransid.Location = New System.Drawing.Point(6, 107)
        Me.lbliransid.Name = "lbliransid"
        Me.lbliransid.Size = New System.Drawing.Size(97, 15)
        Me.lbliransid.TabIndex = 16
        Me.lbliransid.Text = "Place of Change"
        '
        'txtboxdocno
        '
        Me.txtboxdocno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxdocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxdocno.Location = New System.Drawing.Point(442, 42)
        Me.txtboxdocno.MaxLength = 15
        Me.txtboxdocno.Name = "txtboxdocno"
        Me.txtboxdocno.Size = New System.Drawing.Size(190, 21)
        Me.txtboxdocno.TabIndex = 5
        '
        'txtboxtransmode
        '
        Me.txtboxtransmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtboxtransmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxtransmode.FormattingEnabled = True
        Me.txtboxtransmode.Items.AddRange(New Object() {"Road", "Rail", "Air", "Ship"})
        Me.txtboxtransmode.Location = New System.Drawing.Point(126, 18)
        Me.txtboxtransmode.Name = "txtboxtransmode"
        Me.txtboxtransmode.Size = New System.Drawing.Size(189, 23)
        Me.txtboxtransmode.TabIndex = 10
        '
        'txtboxvehicletype
        '
        Me.txtboxvehicletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtboxvehicletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtboxvehicletype.FormattingEnabled = True
        Me.txtboxvehicletype.Items.AddRange(New Object() {"Select", "Regular", "ODC (Over Dimension Cargo"})
        Me.txtboxvehicletype.Location = New System.Drawing.Point(126, 47)
        Me.txtboxvehicletype.Name = "txtboxvehicletype"
        Me.txtboxvehicletype.Size = New System.Drawing.Size(189, 23)
        Me.txtboxvehicletype.TabIndex = 10
        '
        'TxtName
        '
        Me.TxtName.BackColor = System.Drawing.SystemColors.Info
        Me.TxtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TxtName.Location = New System.Drawing.Point(583, -1)
        Me.TxtName.MaxLength = 15
        Me.TxtName.Name = "TxtName"
        Me.TxtName.ReadOnly = True
        Me.TxtName.Size = New System.Drawing.Size(13, 21)
        Me.TxtName.TabIndex = 4
        Me.TxtName.Visible = False
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtCode.Location = New System.Drawing.Point(284, 13)
        Me.txtCode.MaxLength = 10
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(82, 21)
        Me.txtCode.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.Label1.Location = New System.Drawing.Point(178, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DC / Sales Bill No"
        '
        'chkactivetrans
        '
        Me.chkactivetrans.AutoSize = True
        Me.chkactivetrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkactivetrans.ForeColor = System.Drawing.Color.Black
        Me.chkactivetrans.Location = New System.Drawing.Point(511, 4)
        Me.chkactivetrans.Name = "chkactivetrans"
        Me.chkactivetrans.Size = New System.Drawing.Size(78, 17)
        Me.chkactivetrans.TabIndex = 35
        Me.chkactivetrans.Text = "With IRN"
        Me.chkactivetrans.UseVisualStyleBackColor = True
        Me.chkactivetrans.Visible = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(0, 0, 64)
        Me.Label42.Location = New System.Drawing.Point(369, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(78, 15)
        Me.Label42.TabIndex = 20
        Me.Label42.Text = "Eway Bill No "
        '
        'PanelType
        '
        Me.PanelType.Location = New System.Drawing.Point(8, 9)
        Me.PanelType.Name = "PanelType"
        Me.PanelType.Size = New System.Drawing.Size(164, 25)
        Me.PanelType.TabIndex = 126
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtUserName.Location = New System.Drawing.Point(5, 134)
        Me.txtUserName.MaxLength = 15
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(85, 21)
        Me.txtUserName.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(1, 304)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(676, 31)
        Me.Panel3.TabIndex = 2
        '
        'FormUdateBEwayBillDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(678, 335)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "FormUdateBEwayBillDetails"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Part-B / Vehicle "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Private WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents TxtName As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkactivetrans As System.Windows.Forms.CheckBox
    Friend WithEvents lblvehicletype As System.Windows.Forms.Label
    Friend WithEvents lblvehicleno As System.Windows.Forms.Label
    Private WithEvents txtboxvehicleno As System.Windows.Forms.TextBox
    Friend WithEvents Dtptrans As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lbldocumentno As System.Windows.Forms.Label
    Friend WithEvents lbldistsnce As System.Windows.Forms.Label
    Friend WithEvents lbltransmode As System.Windows.Forms.Label
    Friend WithEvents lbliransid As System.Windows.Forms.Label
    Private WithEvents txtboxdocno As System.Windows.Forms.TextBox
    Friend WithEvents txtboxtransmode As System.Windows.Forms.ComboBox
    Friend WithEvents txtboxvehicletype As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents txtRemarks As System.Windows.Forms.TextBox
    Private WithEvents TxtEwbno As System.Windows.Forms.TextBox
    Friend WithEvents CmbCity As System.Windows.Forms.ComboBox
    Friend WithEvents CmbState As System.Windows.Forms.ComboBox
    Private WithEvents txtStateCode As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RBSales As System.Windows.Forms.RadioButton
    Friend WithEvents RBDC As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabelVehno As System.Windows.Forms.Label
    Friend WithEvents LabelDocDate As System.Windows.Forms.Label
    Friend WithEvents LabelDocNo As System.Windows.Forms.Label
    Friend WithEvents LabelReason As System.Windows.Forms.Label
    Friend WithEvents Labelplaceofchange As System.Windows.Forms.Label
    Friend WithEvents PanelType As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
End Namespace
