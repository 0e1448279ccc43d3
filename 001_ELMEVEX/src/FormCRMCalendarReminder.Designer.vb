Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCRMCalendarReminder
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
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.MonthCalendarSchedule = New System.Windows.Forms.MonthCalendar()
        Me.LabelCustomerName = New System.Windows.Forms.Label()
        Me.TextBoxCustomerName = New System.Windows.Forms.TextBox()
        Me.LabelContactPerson = New System.Windows.Forms.Label()
        Me.TextBoxContactPerson = New System.Windows.Forms.TextBox()
        Me.LabelPhone = New System.Windows.Forms.Label()
        Me.TextBoxPhone = New System.Windows.Forms.TextBox()
        Me.LabelMobile = New System.Windows.Forms.Label()
        Me.TextBoxMobile = New System.Windows.Forms.TextBox()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.DateTimePickerTime = New System.Windows.Forms.DateTimePicker()
        Me.LabelRemarks = New System.Windows.Forms.Label()
        Me.TextBoxRemarks = New System.Windows.Forms.TextBox()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GridSchedule = New AxFPSpreadADO.AxfpSpread()
        CType(Me.GridSchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCaption
        '
        Me.LabelCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelCaption.Location = New System.Drawing.Point(0, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Size = New System.Drawing.Size(900, 32)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "Calendar Schedule"
        '
        'MonthCalendarSchedule
        '
        Me.MonthCalendarSchedule.Location = New System.Drawing.Point(12, 44)
        Me.MonthCalendarSchedule.Name = "MonthCalendarSchedule"
        Me.MonthCalendarSchedule.MaxSelectionCount = 1
        Me.MonthCalendarSchedule.TabIndex = 1
        '
        'LabelCustomerName
        '
        Me.LabelCustomerName.Location = New System.Drawing.Point(260, 48)
        Me.LabelCustomerName.Name = "LabelCustomerName"
        Me.LabelCustomerName.Size = New System.Drawing.Size(110, 20)
        Me.LabelCustomerName.TabIndex = 2
        Me.LabelCustomerName.Text = "Customer Name"
        '
        'TextBoxCustomerName
        '
        Me.TextBoxCustomerName.Location = New System.Drawing.Point(375, 45)
        Me.TextBoxCustomerName.Name = "TextBoxCustomerName"
        Me.TextBoxCustomerName.Size = New System.Drawing.Size(300, 21)
        Me.TextBoxCustomerName.TabIndex = 3
        '
        'LabelContactPerson
        '
        Me.LabelContactPerson.Location = New System.Drawing.Point(260, 76)
        Me.LabelContactPerson.Name = "LabelContactPerson"
        Me.LabelContactPerson.Size = New System.Drawing.Size(110, 20)
        Me.LabelContactPerson.TabIndex = 4
        Me.LabelContactPerson.Text = "Contact Person"
        '
        'TextBoxContactPerson
        '
        Me.TextBoxContactPerson.Location = New System.Drawing.Point(375, 73)
        Me.TextBoxContactPerson.Name = "TextBoxContactPerson"
        Me.TextBoxContactPerson.Size = New System.Drawing.Size(300, 21)
        Me.TextBoxContactPerson.TabIndex = 5
        '
        'LabelPhone
        '
        Me.LabelPhone.Location = New System.Drawing.Point(260, 104)
        Me.LabelPhone.Name = "LabelPhone"
        Me.LabelPhone.Size = New System.Drawing.Size(110, 20)
        Me.LabelPhone.TabIndex = 6
        Me.LabelPhone.Text = "Phone"
        '
        'TextBoxPhone
        '
        Me.TextBoxPhone.Location = New System.Drawing.Point(375, 101)
        Me.TextBoxPhone.Name = "TextBoxPhone"
        Me.TextBoxPhone.Size = New System.Drawing.Size(140, 21)
        Me.TextBoxPhone.TabIndex = 7
        '
        'LabelMobile
        '
        Me.LabelMobile.Location = New System.Drawing.Point(525, 104)
        Me.LabelMobile.Name = "LabelMobile"
        Me.LabelMobile.Size = New System.Drawing.Size(50, 20)
        Me.LabelMobile.TabIndex = 8
        Me.LabelMobile.Text = "Mobile"
        '
        'TextBoxMobile
        '
        Me.TextBoxMobile.Location = New System.Drawing.Point(575, 101)
        Me.TextBoxMobile.Name = "TextBoxMobile"
        Me.TextBoxMobile.Size = New System.Drawing.Size(100, 21)
        Me.TextBoxMobile.TabIndex = 9
        '
        'LabelTime
        '
        Me.LabelTime.Location = New System.Drawing.Point(260, 132)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(110, 20)
        Me.LabelTime.TabIndex = 10
        Me.LabelTime.Text = "Time"
        '
        'DateTimePickerTime
        '
        Me.DateTimePickerTime.Location = New System.Drawing.Point(375, 129)
        Me.DateTimePickerTime.Name = "DateTimePickerTime"
        Me.DateTimePickerTime.Size = New System.Drawing.Size(100, 21)
        Me.DateTimePickerTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerTime.CustomFormat = "HH:mm"
        Me.DateTimePickerTime.ShowUpDown = True
        Me.DateTimePickerTime.TabIndex = 11
        '
        'LabelRemarks
        '
        Me.LabelRemarks.Location = New System.Drawing.Point(260, 160)
        Me.LabelRemarks.Name = "LabelRemarks"
        Me.LabelRemarks.Size = New System.Drawing.Size(110, 20)
        Me.LabelRemarks.TabIndex = 12
        Me.LabelRemarks.Text = "Remarks"
        '
        'TextBoxRemarks
        '
        Me.TextBoxRemarks.Location = New System.Drawing.Point(375, 157)
        Me.TextBoxRemarks.Name = "TextBoxRemarks"
        Me.TextBoxRemarks.Size = New System.Drawing.Size(300, 45)
        Me.TextBoxRemarks.Multiline = True
        Me.TextBoxRemarks.TabIndex = 13
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(700, 45)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(90, 28)
        Me.ButtonSave.TabIndex = 14
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonClear
        '
        Me.ButtonClear.Location = New System.Drawing.Point(700, 79)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(90, 28)
        Me.ButtonClear.TabIndex = 15
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(700, 113)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(90, 28)
        Me.ButtonClose.TabIndex = 16
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'GridSchedule
        '
        Me.GridSchedule.Location = New System.Drawing.Point(12, 215)
        Me.GridSchedule.Name = "GridSchedule"
        Me.GridSchedule.Size = New System.Drawing.Size(876, 260)
        Me.GridSchedule.TabIndex = 17
        '
        'FormCRMCalendarReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightBlue
        Me.ClientSize = New System.Drawing.Size(900, 487)
        Me.Controls.Add(Me.GridSchedule)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TextBoxRemarks)
        Me.Controls.Add(Me.LabelRemarks)
        Me.Controls.Add(Me.DateTimePickerTime)
        Me.Controls.Add(Me.LabelTime)
        Me.Controls.Add(Me.TextBoxMobile)
        Me.Controls.Add(Me.LabelMobile)
        Me.Controls.Add(Me.TextBoxPhone)
        Me.Controls.Add(Me.LabelPhone)
        Me.Controls.Add(Me.TextBoxContactPerson)
        Me.Controls.Add(Me.LabelContactPerson)
        Me.Controls.Add(Me.TextBoxCustomerName)
        Me.Controls.Add(Me.LabelCustomerName)
        Me.Controls.Add(Me.MonthCalendarSchedule)
        Me.Controls.Add(Me.LabelCaption)
        Me.KeyPreview = True
        Me.Name = "FormCRMCalendarReminder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CRM->Calendar Schedule"
        CType(Me.GridSchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents MonthCalendarSchedule As System.Windows.Forms.MonthCalendar
    Friend WithEvents LabelCustomerName As System.Windows.Forms.Label
    Friend WithEvents TextBoxCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents LabelContactPerson As System.Windows.Forms.Label
    Friend WithEvents TextBoxContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents LabelPhone As System.Windows.Forms.Label
    Friend WithEvents TextBoxPhone As System.Windows.Forms.TextBox
    Friend WithEvents LabelMobile As System.Windows.Forms.Label
    Friend WithEvents TextBoxMobile As System.Windows.Forms.TextBox
    Friend WithEvents LabelTime As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelRemarks As System.Windows.Forms.Label
    Friend WithEvents TextBoxRemarks As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents GridSchedule As AxFPSpreadADO.AxfpSpread
End Class
End Namespace
