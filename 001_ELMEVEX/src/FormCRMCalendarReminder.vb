' Keeps call-back schedules on a month calendar. Each change of the selected day runs
' LoadSchedules, which makes one procedure call whose two result tables feed the grid with the
' day's rows and the calendar with its bold dates. Save checks the name and the day, sends the
' fields through the Prm helper to the save procedure, and on success clears the inputs and
' reloads, so the new schedule shows at once. The selected calendar day is the date used both for
' listing and for saving.
Namespace ELMEVEX
''' <summary>
''' CRM > Calendar Schedule: a customer's call-back (contact, phones, remarks, time) put on a day of the calendar
''' (USP_CRM_CALENDAR_SAVE); the grid lists the picked day's schedules and the calendar shows in bold the days of
''' the month that hold any (USP_CRM_CALENDAR_LIST). CRM > Schedule Reminder lists the day's ones.
''' </summary>
Public Class FormCRMCalendarReminder

    Private Const COLCustomer = 1
    Private Const COLContactPerson = 2
    Private Const COLPhone = 3
    Private Const COLMobile = 4
    Private Const COLRemarks = 5
    Private Const COLReminderTime = 6

    Private Sub FormCRMCalendarReminder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GridSchedule.MaxCols = COLReminderTime
        ' Captions(0) is a blank placeholder, so Captions(i) lines up with the 1-based column
        ' constants.
        Dim Captions() As String = {"", "Customer", "Contact Person", "Phone", "Mobile", "Remarks", "Time"}
        For i As Integer = COLCustomer To COLReminderTime
            GridSchedule.SetText(i, 0, Captions(i))
        Next
        ClearText()
        ' The first listing is for the calendar's initial selection.
        LoadSchedules()
    End Sub

    Private Sub ClearText()
        TextBoxCustomerName.Text = "" : TextBoxCustomerName.Tag = ""
        TextBoxContactPerson.Text = ""
        TextBoxPhone.Text = ""
        TextBoxMobile.Text = ""
        TextBoxRemarks.Text = ""
        ' The time picker starts at 10:00 today. Only its hours and minutes are used, formatted at
        ' save.
        DateTimePickerTime.Value = Today.AddHours(10)
    End Sub

    ''' <summary>
    ''' Builds one stored-procedure parameter; every procedure call in this form builds its
    ''' parameters through it.
    ''' </summary>
    Private Function Prm(ByVal Name As String, ByVal Type As WovenServ.DbType, ByVal Value As Object) As WovenServ.SqlParameter
        Return New WovenServ.SqlParameter With {.ParameterName = Name, .DbType = Type, .Value = Value}
    End Function

    ''' <summary>The picked day's schedules into the grid; the month's days that hold any in bold.</summary>
    Private Sub LoadSchedules()
        Dim ws As New WovenServ.WovenService
        Dim prmST() As WovenServ.SqlParameter = {Prm("@CompanyId", WovenServ.DbType.Int64, gblCompDet.CompanyId), Prm("@ReminderDate", WovenServ.DbType.DateTime, MonthCalendarSchedule.SelectionStart.Date)}
        Try
            ' The grid is emptied before the call, so a failed call or an empty day leaves none of
            ' the last day's rows shown.
            GridSchedule.MaxRows = 0
            ' A result set without rows comes back without its table: each is taken by its name.
            Dim ds As DataSet = GetDataSet(ws.FillDatasetFromProcedure("USP_CRM_CALENDAR_LIST", prmST).OuterXml, "")
            ' Bold dates are cleared before the result is checked, so a month with no schedules,
            ' or a failed call, shows no bold day.
            MonthCalendarSchedule.BoldedDates = New Date() {}
            If ds Is Nothing Then Exit Sub
            If ds.Tables.Contains("Table1") Then
                ' Each REMINDER_DATE row of Table1 becomes one bold day of the calendar.
                MonthCalendarSchedule.BoldedDates = ds.Tables("Table1").Rows.Cast(Of DataRow).Select(Function(r) CDate(r("REMINDER_DATE"))).ToArray()
            End If
            ' With no Table the day has no schedules, but the bold dates set above are kept.
            If Not ds.Tables.Contains("Table") Then Exit Sub
            GridSchedule.MaxRows = ds.Tables("Table").Rows.Count
            For i As Integer = 0 To ds.Tables("Table").Rows.Count - 1
                With ds.Tables("Table").Rows(i)
                    ' Result row i goes to grid row i + 1, below the caption row.
                    GridSchedule.SetText(COLCustomer, i + 1, Trim(.Item("CUSTOMER_NAME")))
                    GridSchedule.SetText(COLContactPerson, i + 1, Trim(.Item("CONTACT_PERSON")))
                    GridSchedule.SetText(COLPhone, i + 1, Trim(.Item("PHONE")))
                    GridSchedule.SetText(COLMobile, i + 1, Trim(.Item("MOBILE")))
                    GridSchedule.SetText(COLRemarks, i + 1, Trim(.Item("REMARKS")))
                    GridSchedule.SetText(COLReminderTime, i + 1, Trim(.Item("REMINDER_TIME")))
                End With
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub MonthCalendarSchedule_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendarSchedule.DateChanged
        ' Every change of the selection reloads both the day's list and the bold dates.
        LoadSchedules()
    End Sub

    ''' <summary>F2 or Enter picks the customer from the ledgers of the company; a prospect's name may stay as typed.</summary>
    Private Sub TextBoxCustomerName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomerName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' This search has no Active or group filter: any ledger of the company, or a common
            ' one, may be picked.
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxCustomerName.Text), " and (tc.Company_Id =" & Val(gblCompDet.CompanyId) & " or tc.Common='1')", "")
            If Help.Ret = True Then
                TextBoxCustomerName.Text = Trim(Help.Customer_Name) : TextBoxCustomerName.Tag = Val(Help.Customer_Id)
                ' Contact person and phone are copied from the ledger; the mobile stays as typed.
                TextBoxContactPerson.Text = Trim(Help.Contact_Person)
                TextBoxPhone.Text = Trim(Help.Phone)
            End If
        End If
    End Sub

    ''' <summary>Save puts the schedule on the picked day; the customer's name and a day from today on are needed.</summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Trim(TextBoxCustomerName.Text) = "" Then
            MsgBox("Please Enter the Customer Name", MsgBoxStyle.Information, Me.Text)
            TextBoxCustomerName.Focus()
            Exit Sub
        End If
        ' Only dates are compared, so today itself is allowed and any earlier day is refused.
        If MonthCalendarSchedule.SelectionStart.Date < Today Then
            MsgBox("Reminder Date should not be before Today", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim ws As New WovenServ.WovenService
        ' The customer goes by name and the id in the Tag is not sent, so a typed prospect saves
        ' the same way as a picked ledger. ReminderTime is a 24-hour HH:mm string, so 2:30 PM goes
        ' as 14:30.
        Dim prmST() As WovenServ.SqlParameter = {Prm("@CompanyId", WovenServ.DbType.Int64, gblCompDet.CompanyId), Prm("@BranchId", WovenServ.DbType.Int64, gblBranchDet.Branch_Id),
            Prm("@CustomerName", WovenServ.DbType.String, Trim(TextBoxCustomerName.Text)), Prm("@ContactPerson", WovenServ.DbType.String, Trim(TextBoxContactPerson.Text)),
            Prm("@Phone", WovenServ.DbType.String, Trim(TextBoxPhone.Text)), Prm("@Mobile", WovenServ.DbType.String, Trim(TextBoxMobile.Text)),
            Prm("@Remarks", WovenServ.DbType.String, Trim(TextBoxRemarks.Text)), Prm("@ReminderDate", WovenServ.DbType.DateTime, MonthCalendarSchedule.SelectionStart.Date),
            Prm("@ReminderTime", WovenServ.DbType.String, Format(DateTimePickerTime.Value, "HH:mm")), Prm("@UserId", WovenServ.DbType.Int64, gblUserDet.intUserId)}
        Try
            Dim ds As DataSet = GetDataSet(ws.FillDatasetFromProcedure("USP_CRM_CALENDAR_SAVE", prmST).OuterXml, "")
            ' Success is judged only by a SCHEDULE_ID column in the first result table; any other
            ' shape counts as not saved.
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse Not ds.Tables(0).Columns.Contains("SCHEDULE_ID") Then
                MsgBox("Record Not Saved", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            ' ClearText leaves the calendar on the saved day, so the reload lists the new schedule
            ' and bolds its day.
            ClearText()
            LoadSchedules()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        ClearText()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Closing asks first; answering No keeps the form open with its inputs.
        If (MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

End Class
End Namespace
