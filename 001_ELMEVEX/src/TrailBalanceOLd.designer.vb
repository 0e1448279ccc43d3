Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrailBalanceOLd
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
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.LabelCaption = New System.Windows.Forms.Label
        Me.PanelBody = New System.Windows.Forms.Panel
        Me.LabelCustError = New System.Windows.Forms.Label
        Me.TextBoxCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.GroupBoxDateSelection = New System.Windows.Forms.GroupBox
        Me.LabelDateType = New System.Windows.Forms.Label
        Me.ComboBoxDateType = New System.Windows.Forms.ComboBox
        Me.LabelTo = New System.Windows.Forms.Label
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker
        Me.LabelDate = New System.Windows.Forms.Label
        Me.TextBoxCustomer = New System.Windows.Forms.TextBox
        Me.LabelCustomerName = New System.Windows.Forms.Label
        Me.ButtonShowReport = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.PanelHeader.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.GroupBoxDateSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelFooter
        '
        Me.panelFooter.BackColor = System.Drawing.Color.Transparent
        Me.panelFooter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelFooter.Location = New System.Drawing.Point(0, 246)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(382, 37)
        Me.panelFooter.TabIndex = 1
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.Transparent
        Me.PanelHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelHeader.Controls.Add(Me.LabelCaption)
        Me.PanelHeader.Location = New System.Drawing.Point(0, 1)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(382, 38)
        Me.PanelHeader.TabIndex = 0
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.ForeColor = System.Drawing.Color.Black
        Me.LabelCaption.Location = New System.Drawing.Point(1, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(378, 31)
        Me.LabelCaption.TabIndex = 2
        Me.LabelCaption.Text = "Trial Balance"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBody
        '
        Me.PanelBody.BackColor = System.Drawing.Color.White
        Me.PanelBody.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBody.Controls.Add(Me.LabelCustError)
        Me.PanelBody.Controls.Add(Me.TextBoxCompany)
        Me.PanelBody.Controls.Add(Me.Label1)
        Me.PanelBody.Controls.Add(Me.ButtonCancel)
        Me.PanelBody.Controls.Add(Me.GroupBoxDateSelection)
        Me.PanelBody.Controls.Add(Me.TextBoxCustomer)
        Me.PanelBody.Controls.Add(Me.LabelCustomerName)
        Me.PanelBody.Controls.Add(Me.ButtonShowReport)
        Me.PanelBody.Controls.Add(Me.ButtonExit)
        Me.PanelBody.Location = New System.Drawing.Point(0, 38)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(382, 209)
        Me.PanelBody.TabIndex = 2
        '
        'LabelCustError
        '
        Me.LabelCustError.AutoSize = True
        Me.LabelCustError.BackColor = System.Drawing.Color.Transparent
        Me.LabelCustError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCustError.ForeColor = System.Drawing.Color.Red
        Me.LabelCustError.Location = New System.Drawing.Point(115, 42)
        Me.LabelCustError.Name = "LabelCustError"
        Me.LabelCustError.Size = New System.Drawing.Size(15, 13)
        Me.LabelCustError.TabIndex = 16
        Me.LabelCustError.Text = "*"
        Me.LabelCustError.Visible = False
        '
        'TextBoxCompany
        '
        Me.TextBoxCompany.BackColor = System.Drawing.SystemColors.Info
        Me.TextBoxCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCompany.Location = New System.Drawing.Point(135, 11)
        Me.TextBoxCompany.Name = "TextBoxCompany"
        Me.TextBoxCompany.ReadOnly = True
        Me.TextBoxCompany.Size = New System.Drawing.Size(239, 21)
        Me.TextBoxCompany.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 15)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Company Name"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCancel.Location = New System.Drawing.Point(153, 163)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 10
        Me.ButtonCancel.Text = "Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = False
        '
        'GroupBoxDateSelection
        '
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.ComboBoxDateType)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelTo)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerToDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.DateTimePickerFromDate)
        Me.GroupBoxDateSelection.Controls.Add(Me.LabelDate)
        Me.GroupBoxDateSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.GroupBoxDateSelection.Location = New System.Drawing.Point(4, 63)
        Me.GroupBoxDateSelection.Name = "GroupBoxDateSelection"
        Me.GroupBoxDateSelection.Size = New System.Drawing.Size(372, 88)
        Me.GroupBoxDateSelection.TabIndex = 9
        Me.GroupBoxDateSelection.TabStop = False
        Me.GroupBoxDateSelection.Text = "Date Selection"
        '
        'LabelDateType
        '
        Me.LabelDateType.AutoSize = True
        Me.LabelDateType.BackColor = System.Drawing.Color.Transparent
        Me.LabelDateType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelDateType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDateType.Location = New System.Drawing.Point(6, 20)
        Me.LabelDateType.Name = "LabelDateType"
        Me.LabelDateType.Size = New System.Drawing.Size(62, 15)
        Me.LabelDateType.TabIndex = 12
        Me.LabelDateType.Text = "Date Type"
        '
        'ComboBoxDateType
        '
        Me.ComboBoxDateType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDateType.FormattingEnabled = True
        Me.ComboBoxDateType.Items.AddRange(New Object() {"Custom", "On", "Month to Date", "Year to Date - Current"})
        Me.ComboBoxDateType.Location = New System.Drawing.Point(84, 16)
        Me.ComboBoxDateType.Name = "ComboBoxDateType"
        Me.ComboBoxDateType.Size = New System.Drawing.Size(140, 23)
        Me.ComboBoxDateType.TabIndex = 11
        '
        'LabelTo
        '
        Me.LabelTo.AutoSize = True
        Me.LabelTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelTo.Location = New System.Drawing.Point(181, 51)
        Me.LabelTo.Name = "LabelTo"
        Me.LabelTo.Size = New System.Drawing.Size(50, 15)
        Me.LabelTo.TabIndex = 10
        Me.LabelTo.Text = "To Date"
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(250, 47)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerToDate.TabIndex = 9
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(87, 47)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(90, 21)
        Me.DateTimePickerFromDate.TabIndex = 8
        '
        'LabelDate
        '
        Me.LabelDate.AutoSize = True
        Me.LabelDate.BackColor = System.Drawing.Color.Transparent
        Me.LabelDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.LabelDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDate.Location = New System.Drawing.Point(6, 51)
        Me.LabelDate.Name = "LabelDate"
        Me.LabelDate.Size = New System.Drawing.Size(65, 15)
        Me.LabelDate.TabIndex = 7
        Me.LabelDate.Text = "From Date"
        '
        'TextBoxCustomer
        '
        Me.TextBoxCustomer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCustomer.Location = New System.Drawing.Point(135, 38)
        Me.TextBoxCustomer.Name = "TextBoxCustomer"
        Me.TextBoxCustomer.Size = New System.Drawing.Size(239, 21)
        Me.TextBoxCustomer.TabIndex = 6
        Me.TextBoxCustomer.Visible = False
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.AutoSize = True
        Me.LabelCustomerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline)
        Me.LabelCustomerName.Location = New System.Drawing.Point(4, 42)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(46, 15)
        Me.LabelCustomerName.TabIndex = 5
        Me.LabelCustomerName.Text = "Ledger"
        Me.LabelCustomerName.Visible = False
        '
        'ButtonShowReport
        '
        Me.ButtonShowReport.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonShowReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShowReport.Location = New System.Drawing.Point(55, 163)
        Me.ButtonShowReport.Name = "ButtonShowReport"
        Me.ButtonShowReport.Size = New System.Drawing.Size(75, 23)
        Me.ButtonShowReport.TabIndex = 3
        Me.ButtonShowReport.Text = "OK"
        Me.ButtonShowReport.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ButtonExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(248, 162)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(75, 23)
        Me.ButtonExit.TabIndex = 4
        Me.ButtonExit.Text = "EXIT"
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'FormTrailBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(382, 283)
        Me.Controls.Add(Me.PanelBody)
        Me.Controls.Add(Me.PanelHeader)
        Me.Controls.Add(Me.panelFooter)
        Me.MaximumSize = New System.Drawing.Size(398, 321)
        Me.Name = "FormTrailBalance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trial Balance"
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelBody.PerformLayout()
        Me.GroupBoxDateSelection.ResumeLayout(False)
        Me.GroupBoxDateSelection.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents panelFooter As System.Windows.Forms.Panel
    Private WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents PanelBody As System.Windows.Forms.Panel
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonShowReport As System.Windows.Forms.Button
    Friend WithEvents TextBoxCustomer As System.Windows.Forms.TextBox
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents LabelDate As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBoxDateSelection As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTo As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelDateType As System.Windows.Forms.Label
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelCustError As System.Windows.Forms.Label
End Class
End Namespace
