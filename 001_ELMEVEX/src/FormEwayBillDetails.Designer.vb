Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEwayBillDetails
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelHeader = New System.Windows.Forms.Panel()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.GroupBoxDetails = New System.Windows.Forms.GroupBox()
        Me.LabelBillNo = New System.Windows.Forms.Label()
        Me.TextBoxBillNo = New System.Windows.Forms.TextBox()
        Me.LabelCustomer = New System.Windows.Forms.Label()
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox()
        Me.LabelTransMode = New System.Windows.Forms.Label()
        Me.txtboxtransmode = New System.Windows.Forms.ComboBox()
        Me.LabelDistance = New System.Windows.Forms.Label()
        Me.txtboxdistance = New System.Windows.Forms.TextBox()
        Me.LabelTransId = New System.Windows.Forms.Label()
        Me.txtboxtransid = New System.Windows.Forms.TextBox()
        Me.LabelTransName = New System.Windows.Forms.Label()
        Me.txtboxtransname = New System.Windows.Forms.TextBox()
        Me.LabelDocNo = New System.Windows.Forms.Label()
        Me.txtboxdocno = New System.Windows.Forms.TextBox()
        Me.LabelDocDate = New System.Windows.Forms.Label()
        Me.Dtptrans = New System.Windows.Forms.DateTimePicker()
        Me.LabelVehNo = New System.Windows.Forms.Label()
        Me.txtboxvehicleno = New System.Windows.Forms.TextBox()
        Me.LabelVehType = New System.Windows.Forms.Label()
        Me.txtboxvehicletype = New System.Windows.Forms.ComboBox()
        Me.panelFooter = New System.Windows.Forms.Panel()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDetails.SuspendLayout()
        Me.panelFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.LightBlue
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 0)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(620, 40)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.Transparent
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(20, 10)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(250, 24)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Update Ewaybill Details"
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.GroupBoxDetails)
        Me.PanelBody.Location = New System.Drawing.Point(0, 40)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(620, 192)
        Me.PanelBody.TabIndex = 1
        '
        'GroupBoxDetails
        '
        Me.GroupBoxDetails.Controls.Add(Me.LabelBillNo)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxBillNo)
        Me.GroupBoxDetails.Controls.Add(Me.LabelCustomer)
        Me.GroupBoxDetails.Controls.Add(Me.TextBoxCustomer)
        Me.GroupBoxDetails.Controls.Add(Me.LabelTransMode)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxtransmode)
        Me.GroupBoxDetails.Controls.Add(Me.LabelDistance)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxdistance)
        Me.GroupBoxDetails.Controls.Add(Me.LabelTransId)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxtransid)
        Me.GroupBoxDetails.Controls.Add(Me.LabelTransName)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxtransname)
        Me.GroupBoxDetails.Controls.Add(Me.LabelDocNo)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxdocno)
        Me.GroupBoxDetails.Controls.Add(Me.LabelDocDate)
        Me.GroupBoxDetails.Controls.Add(Me.Dtptrans)
        Me.GroupBoxDetails.Controls.Add(Me.LabelVehNo)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxvehicleno)
        Me.GroupBoxDetails.Controls.Add(Me.LabelVehType)
        Me.GroupBoxDetails.Controls.Add(Me.txtboxvehicletype)
        Me.GroupBoxDetails.Location = New System.Drawing.Point(6, 2)
        Me.GroupBoxDetails.Name = "GroupBoxDetails"
        Me.GroupBoxDetails.Size = New System.Drawing.Size(606, 180)
        Me.GroupBoxDetails.TabIndex = 0
        Me.GroupBoxDetails.TabStop = False
        '
        'LabelBillNo
        '
        Me.LabelBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelBillNo.Location = New System.Drawing.Point(8, 21)
        Me.LabelBillNo.Name = "LabelBillNo"
        Me.LabelBillNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelBillNo.TabIndex = 0
        Me.LabelBillNo.Text = "Bill No"
        '
        'TextBoxBillNo
        '
        Me.TextBoxBillNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxBillNo.Location = New System.Drawing.Point(113, 18)
        Me.TextBoxBillNo.Name = "TextBoxBillNo"
        Me.TextBoxBillNo.Size = New System.Drawing.Size(183, 21)
        Me.TextBoxBillNo.TabIndex = 1
        Me.TextBoxBillNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBillNo.MaxLength = 20
        '
        'LabelCustomer
        '
        Me.LabelCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelCustomer.Location = New System.Drawing.Point(311, 21)
        Me.LabelCustomer.Name = "LabelCustomer"
        Me.LabelCustomer.Size = New System.Drawing.Size(100, 16)
        Me.LabelCustomer.TabIndex = 2
        Me.LabelCustomer.Text = "Customer"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBoxCustomer.Location = New System.Drawing.Point(416, 18)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(183, 21)
        Me.TextBoxCustomer.TabIndex = 3
        Me.TextBoxCustomer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxCustomer.ReadOnly = True
        '
        'LabelTransMode
        '
        Me.LabelTransMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelTransMode.Location = New System.Drawing.Point(8, 51)
        Me.LabelTransMode.Name = "LabelTransMode"
        Me.LabelTransMode.Size = New System.Drawing.Size(100, 16)
        Me.LabelTransMode.TabIndex = 4
        Me.LabelTransMode.Text = "Trans Mode"
        '
        'txtboxtransmode
        '
        Me.txtboxtransmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxtransmode.Location = New System.Drawing.Point(113, 48)
        Me.txtboxtransmode.Name = "txtboxtransmode"
        Me.txtboxtransmode.Size = New System.Drawing.Size(183, 21)
        Me.txtboxtransmode.TabIndex = 5
        Me.txtboxtransmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtboxtransmode.Items.AddRange(New Object() {"Select", "Road", "Rail", "Air", "Ship"})
        '
        'LabelDistance
        '
        Me.LabelDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelDistance.Location = New System.Drawing.Point(311, 51)
        Me.LabelDistance.Name = "LabelDistance"
        Me.LabelDistance.Size = New System.Drawing.Size(100, 16)
        Me.LabelDistance.TabIndex = 6
        Me.LabelDistance.Text = "Distance (Km)"
        '
        'txtboxdistance
        '
        Me.txtboxdistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxdistance.Location = New System.Drawing.Point(416, 48)
        Me.txtboxdistance.Name = "txtboxdistance"
        Me.txtboxdistance.Size = New System.Drawing.Size(183, 21)
        Me.txtboxdistance.TabIndex = 7
        Me.txtboxdistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxdistance.MaxLength = 10
        '
        'LabelTransId
        '
        Me.LabelTransId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelTransId.Location = New System.Drawing.Point(8, 81)
        Me.LabelTransId.Name = "LabelTransId"
        Me.LabelTransId.Size = New System.Drawing.Size(100, 16)
        Me.LabelTransId.TabIndex = 8
        Me.LabelTransId.Text = "Trans Id"
        '
        'txtboxtransid
        '
        Me.txtboxtransid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxtransid.Location = New System.Drawing.Point(113, 78)
        Me.txtboxtransid.Name = "txtboxtransid"
        Me.txtboxtransid.Size = New System.Drawing.Size(183, 21)
        Me.txtboxtransid.TabIndex = 9
        Me.txtboxtransid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxtransid.MaxLength = 15
        '
        'LabelTransName
        '
        Me.LabelTransName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelTransName.Location = New System.Drawing.Point(311, 81)
        Me.LabelTransName.Name = "LabelTransName"
        Me.LabelTransName.Size = New System.Drawing.Size(100, 16)
        Me.LabelTransName.TabIndex = 10
        Me.LabelTransName.Text = "Trans Name"
        '
        'txtboxtransname
        '
        Me.txtboxtransname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxtransname.Location = New System.Drawing.Point(416, 78)
        Me.txtboxtransname.Name = "txtboxtransname"
        Me.txtboxtransname.Size = New System.Drawing.Size(183, 21)
        Me.txtboxtransname.TabIndex = 11
        Me.txtboxtransname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxtransname.MaxLength = 100
        '
        'LabelDocNo
        '
        Me.LabelDocNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelDocNo.Location = New System.Drawing.Point(8, 111)
        Me.LabelDocNo.Name = "LabelDocNo"
        Me.LabelDocNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelDocNo.TabIndex = 12
        Me.LabelDocNo.Text = "Trans Doc No"
        '
        'txtboxdocno
        '
        Me.txtboxdocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxdocno.Location = New System.Drawing.Point(113, 108)
        Me.txtboxdocno.Name = "txtboxdocno"
        Me.txtboxdocno.Size = New System.Drawing.Size(183, 21)
        Me.txtboxdocno.TabIndex = 13
        Me.txtboxdocno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxdocno.MaxLength = 15
        '
        'LabelDocDate
        '
        Me.LabelDocDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelDocDate.Location = New System.Drawing.Point(311, 111)
        Me.LabelDocDate.Name = "LabelDocDate"
        Me.LabelDocDate.Size = New System.Drawing.Size(100, 16)
        Me.LabelDocDate.TabIndex = 14
        Me.LabelDocDate.Text = "Trans Doc Date"
        '
        'Dtptrans
        '
        Me.Dtptrans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Dtptrans.Location = New System.Drawing.Point(416, 108)
        Me.Dtptrans.Name = "Dtptrans"
        Me.Dtptrans.Size = New System.Drawing.Size(183, 21)
        Me.Dtptrans.TabIndex = 15
        Me.Dtptrans.CustomFormat = "dd/MM/yyyy"
        Me.Dtptrans.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'LabelVehNo
        '
        Me.LabelVehNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelVehNo.Location = New System.Drawing.Point(8, 141)
        Me.LabelVehNo.Name = "LabelVehNo"
        Me.LabelVehNo.Size = New System.Drawing.Size(100, 16)
        Me.LabelVehNo.TabIndex = 16
        Me.LabelVehNo.Text = "Vehicle No"
        '
        'txtboxvehicleno
        '
        Me.txtboxvehicleno.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxvehicleno.Location = New System.Drawing.Point(113, 138)
        Me.txtboxvehicleno.Name = "txtboxvehicleno"
        Me.txtboxvehicleno.Size = New System.Drawing.Size(183, 21)
        Me.txtboxvehicleno.TabIndex = 17
        Me.txtboxvehicleno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtboxvehicleno.MaxLength = 20
        '
        'LabelVehType
        '
        Me.LabelVehType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelVehType.Location = New System.Drawing.Point(311, 141)
        Me.LabelVehType.Name = "LabelVehType"
        Me.LabelVehType.Size = New System.Drawing.Size(100, 16)
        Me.LabelVehType.TabIndex = 18
        Me.LabelVehType.Text = "Vehicle Type"
        '
        'txtboxvehicletype
        '
        Me.txtboxvehicletype.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txtboxvehicletype.Location = New System.Drawing.Point(416, 138)
        Me.txtboxvehicletype.Name = "txtboxvehicletype"
        Me.txtboxvehicletype.Size = New System.Drawing.Size(183, 21)
        Me.txtboxvehicletype.TabIndex = 19
        Me.txtboxvehicletype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtboxvehicletype.Items.AddRange(New Object() {"Select", "Regular", "ODC (Over Dimension Cargo"})
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.LightBlue
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Controls.Add(Me.ButtonSave)
        Me.panelFooter.Controls.Add(Me.ButtonClear)
        Me.panelFooter.Location = New System.Drawing.Point(0, 232)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(620, 39)
        Me.panelFooter.TabIndex = 2
        '
        'ButtonSave
        '
        Me.ButtonSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonSave.Location = New System.Drawing.Point(200, 5)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(100, 28)
        Me.ButtonSave.TabIndex = 0
        Me.ButtonSave.Text = "Save"
        '
        'ButtonClear
        '
        Me.ButtonClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ButtonClear.Location = New System.Drawing.Point(310, 5)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(100, 28)
        Me.ButtonClear.TabIndex = 1
        Me.ButtonClear.Text = "Clear"
        '
        'FormEwayBillDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(620, 271)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.panelFooter)
        Me.KeyPreview = True
        Me.Name = "FormEwayBillDetails"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Ewaybill Details"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.PanelBody.ResumeLayout(False)
        Me.GroupBoxDetails.ResumeLayout(False)
        Me.GroupBoxDetails.PerformLayout()
        Me.panelFooter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxDetails As System.Windows.Forms.GroupBox
    Friend WithEvents LabelBillNo As System.Windows.Forms.Label
    Friend WithEvents TextBoxBillNo As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomer As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransMode As System.Windows.Forms.Label
    Friend WithEvents txtboxtransmode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDistance As System.Windows.Forms.Label
    Friend WithEvents txtboxdistance As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransId As System.Windows.Forms.Label
    Friend WithEvents txtboxtransid As System.Windows.Forms.TextBox
    Friend WithEvents LabelTransName As System.Windows.Forms.Label
    Friend WithEvents txtboxtransname As System.Windows.Forms.TextBox
    Friend WithEvents LabelDocNo As System.Windows.Forms.Label
    Friend WithEvents txtboxdocno As System.Windows.Forms.TextBox
    Friend WithEvents LabelDocDate As System.Windows.Forms.Label
    Friend WithEvents Dtptrans As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelVehNo As System.Windows.Forms.Label
    Friend WithEvents txtboxvehicleno As System.Windows.Forms.TextBox
    Friend WithEvents LabelVehType As System.Windows.Forms.Label
    Friend WithEvents txtboxvehicletype As System.Windows.Forms.ComboBox
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
End Class
End Namespace
