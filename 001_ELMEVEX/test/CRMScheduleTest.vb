' The CRM schedule jobs: CRM > Calendar Schedule (FormCRMCalendarReminder) puts a customer's call-back on a day
' (USP_CRM_CALENDAR_SAVE, listed by USP_CRM_CALENDAR_LIST); CRM > Schedule Reminder (FormCRMReminderold) lists today's
' (USP_CRM_REMINDER_ALERT); CRM > CRM Dashboard (CRMDashboard) counts cold calls, enquiries, quotations and schedules.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CRMScheduleTest

    ''' <summary>
    ''' Find returns Object so that callers can assign the result to a typed local or use the
    ''' members of a grid late-bound. First throws when no control has the name.
    ''' </summary>
    Private Shared Function Find(ByVal Form As Form, ByVal Name As String) As Object
        Return Form.Controls.Find(Name, True).First()
    End Function

    ''' <summary>
    ''' The item is clicked with boxes answered, and the last MDI child of type T is returned, which
    ''' is the newest one when several of that type are open.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(ByVal Item As MenuItem) As T
        Answering(AddressOf Item.PerformClick)
        Return frmLogin.FMain.MdiChildren.OfType(Of T).Last()
    End Function

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Find(Form, Button), Button).PerformClick())
    End Sub

    ''' <summary>The grid's rows, these columns joined by ",", rows by ";".</summary>
    Private Shared Function Grid(ByVal Form As Form, ByVal Name As String, ByVal ParamArray Cols As Integer()) As String
        ' The grid is used late-bound: rows run from 1 to MaxRows, and each cell is read by
        ' setting Row and Col and then reading Text. Reading therefore moves the grid's current
        ' cell. With columns 1 and 2 over two rows, the result looks like "a,b;c,d". With MaxRows
        ' 0 it is "".
        Dim G As Object = Find(Form, Name)
        Return String.Join(";", Enumerable.Range(1, G.MaxRows).Select(Function(r) String.Join(",", Cols.Select(Function(c)
                                                                                                                    G.Row = r : G.Col = c
                                                                                                                    Return CStr(G.Text)
                                                                                                                End Function))))
    End Function

    <Test>
    Public Sub ScheduleSavedShownOnItsDayAndReminded()
        ClientSession.InMessageLoop(AddressOf ScheduleJob)
    End Sub

    Private Shared Sub ScheduleJob()
        Dim N = CStr(Now.Ticks)
        ' The customer takes its Group_Id from the Sundry Debtors group row. If no such group
        ' exists, the select yields no row and nothing is inserted.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Contact_Person,Phone,Company_Id,Active,Common,Group_Id) select (select isnull(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST)," &
             "'CRM Customer " & N & "','Meena','0441234',1,'Y',0,Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        ' Blank text, zero numbers and 1900-01-01 in the columns left empty, as the customer screen saves them.
        Rows("do $$ begin execute (select 'update ELMEVEX_CUSTOMER_MST set ' || string_agg(column_name || '=coalesce(' || column_name || ',' ||" &
             " case when udt_name='citext' then '''''' when udt_name like 'timestamp%' then '''19000101''' else '0' end || ')', ',') ||" &
             " ' where Customer_Name=''CRM Customer " & N & "''' from information_schema.columns" &
             " where table_name='elmevex_customer_mst' and udt_name in ('citext','int4','int8','numeric','timestamp')); end $$")
        LogIn()
        Dim Form = Open(Of FormCRMCalendarReminder)(frmLogin.FMain.MenuItemCRMCalendarReminder)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Calendar As MonthCalendar = Find(Form, "MonthCalendarSchedule")
        ' An empty customer name is refused before anything else is checked.
        Press(Form, "ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Customer Name;"))
        Find(Form, "TextBoxCustomerName").Text = "CRM Prospect " & N
        Calendar.SetDate(Today.AddDays(-1))
        Press(Form, "ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Reminder Date should not be before Today;"))

        Calendar.SetDate(Today)
        Find(Form, "TextBoxContactPerson").Text = "Ravi"
        Find(Form, "TextBoxMobile").Text = "9876543210"
        Find(Form, "TextBoxRemarks").Text = "Call about the demo"
        ' Today plus 11.5 hours is 11:30, which is the time the grid's sixth column is expected to
        ' show.
        CType(Find(Form, "DateTimePickerTime"), DateTimePicker).Value = Today.AddHours(11.5)
        Press(Form, "ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Has.Member is used because schedules saved today by earlier runs share the grid.
        Assert.That(Grid(Form, "GridSchedule", 1, 2, 4, 5, 6).Split(";"c), Has.Member("CRM Prospect " & N & ",Ravi,9876543210,Call about the demo,11:30"), "listed on today")

        ' A customer of the ledgers, picked by its help, on tomorrow: shown on that day only, and not reminded today.
        Dim Box As TextBox = Find(Form, "TextBoxCustomerName")
        Box.Text = "CRM Customer " & N
        ' Enter is sent straight to the protected OnKeyDown, with no boxes answered, so that the
        ' customer help fills the contact and phone boxes.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)})
        Assert.That(Find(Form, "TextBoxContactPerson").Text & "," & Find(Form, "TextBoxPhone").Text, [Is].EqualTo("Meena,0441234"), "the customer's contact from its help")
        ' Saved on tomorrow, the grid then shows tomorrow's day. Today's prospect drops out of the
        ' grid, and the calendar bolds that date.
        Calendar.SetDate(Today.AddDays(1))
        Press(Form, "ButtonSave")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Grid(Form, "GridSchedule", 1, 2, 3).Split(";"c), Has.Member("CRM Customer " & N & ",Meena,0441234"))
        Assert.That(Grid(Form, "GridSchedule", 1), Does.Not.Contain("CRM Prospect " & N))
        Assert.That(Calendar.BoldedDates, Has.Member(Today.AddDays(1)), "the day holds a schedule")
        Form.Dispose()

        Dim Reminder = Open(Of FormCRMReminderold)(frmLogin.FMain.MenuItemScheduleReminder)
        Assert.That(Messages, [Is].Empty)
        Dim Listed = Grid(Reminder, "GrdProduct", 1, 2, 3, 4, 5, 6, 7)
        ' The expected row has an empty third column, followed by the date as dd/MM/yyyy and the
        ' time.
        Assert.That(Listed.Split(";"c), Has.Member("CRM Prospect " & N & ",Ravi,,9876543210,Call about the demo," & Format(Today, "dd/MM/yyyy") & ",11:30"), "today's schedule reminded")
        Assert.That(Listed, Does.Not.Contain("CRM Customer " & N), "tomorrow's is not")
        ' Export Excel writes the listed reminders to the workbook named in the save dialog: headings in row 6, rows below.
        Dim Book = IO.Path.Combine(IO.Path.GetTempPath(), "reminders" & N & ".xls")
        ' GSTR1ReportTest.SavingAs gives Book as the file name to the save dialog that Button1
        ' raises.
        GSTR1ReportTest.SavingAs(Book, Sub() Press(Reminder, "Button1"))
        ' The workbook is read through a stream that is disposed before the Delete, so the file is
        ' no longer held open.
        Using Content = IO.File.OpenRead(Book), Wb As New ClosedXML.Excel.XLWorkbook(Content)
            Dim Sheet = Wb.Worksheet("Sheet1")
            ' Data rows run from row 7 to the last used row, which is LastRowUsed minus 6 rows; a
            ' last row of 9 gives rows 7, 8 and 9. The cells are joined as Grid joins them, so the
            ' two strings compare directly.
            Dim Exported = String.Join(";", Enumerable.Range(7, Sheet.LastRowUsed().RowNumber() - 6).Select(Function(r) String.Join(",", Enumerable.Range(1, 7).Select(Function(c) Sheet.Cell(r, c).GetFormattedString()))))
            Assert.That(Exported, [Is].EqualTo(Listed), "the workbook holds the listed rows")
            Assert.That(Sheet.Cell(1, 2).GetString(), Does.Contain("Reminder"), "under its title")
        End Using
        IO.File.Delete(Book)
        Reminder.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub DashboardCountsTheRange()
        ClientSession.InMessageLoop(AddressOf DashboardJob)
    End Sub

    Private Shared Sub DashboardJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        Dim Form = Open(Of CRMDashboard)(frmLogin.FMain.MnuCRMDashboard)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Assert.That(Form.Tag, [Is].EqualTo("CRM Dashboard"))
        ' N is converted to a number for Mod. The day lies 400 to 3,399 days back and varies by
        ' run, which keeps it away from the recent days that other tests write to. For example, if
        ' N Mod 3000 is 1234, Day is 1,634 days ago.
        Dim Day = Today.AddDays(-CInt(N Mod 3000) - 400)
        Find(Form, "DateTimePickerFromDate").Value = Day
        Find(Form, "DateTimePickerToDate").Value = Day
        Press(Form, "ButtonShow")
        ' Before maps each row label to its count. Val reads the leading number, and ToDictionary
        ' throws if a label repeats.
        Dim Before = Grid(Form, "GridDashboard", 1, 2).Split(";"c).Select(Function(r) r.Split(","c)).ToDictionary(Function(r) r(0), Function(r) Val(r(1)))
        Assert.That(Before.Keys, [Is].EqualTo({"Cold Calls", "Enquiries", "Quotations", "Quotations Confirmed", "Schedules"}))

        ' Numbers far from the ones the screens give, so that no help finds these rows by another test's number.
        Dim D = "'" & Format(Day, "yyyy-MM-dd") & "'"
        ' All rows below fall on Day. For company 1 there are one cold call, one enquiry, two
        ' quotations with statuses C and O, and one schedule; the last cold call belongs to
        ' company 2.
        Rows("insert into ELMEVEX_CRM_COLD_CALL (CALL_ID,CALL_DATE,COMPANY_ID,BRANCH_ID,CUSTOMER_NAME) select isnull(max(CALL_ID),0)+1," & D & ",1,1,'Dash " & N & "' from ELMEVEX_CRM_COLD_CALL returning CALL_ID")
        Rows("insert into ELMEVEX_CRM_ENQUIRY_HEADER (ENQUIRY_ID,ENQUIRY_NO,ENQUIRY_DATE,COMPANY_ID,BRANCH_ID,CUSTOMER_NAME) select isnull(max(ENQUIRY_ID),0)+1,isnull(max(ENQUIRY_NO),0)+1000000," & D & ",1,1,'Dash " & N & "' from ELMEVEX_CRM_ENQUIRY_HEADER returning ENQUIRY_ID")
        For Each Status In {"C", "O"}
            Rows("insert into ELMEVEX_CRM_QUOTATION_HEADER (QUOTATION_ID,QUOTATION_NO,QUOTATION_DATE,QUOTATION_STATUS,Company_Id,Branch_Id,CUSTOMER_NAME) select isnull(max(QUOTATION_ID),0)+1,isnull(max(QUOTATION_NO),0)+1000000," & D & ",'" & Status & "',1,1,'Dash " & N & "' from ELMEVEX_CRM_QUOTATION_HEADER returning QUOTATION_ID")
        Next
        Rows("insert into ELMEVEX_CRM_SCHEDULE (SCHEDULE_ID,COMPANY_ID,BRANCH_ID,CUSTOMER_NAME,REMINDER_DATE) select isnull(max(SCHEDULE_ID),0)+1,1,1,'Dash " & N & "'," & D & " from ELMEVEX_CRM_SCHEDULE returning SCHEDULE_ID")
        Rows("insert into ELMEVEX_CRM_COLD_CALL (CALL_ID,CALL_DATE,COMPANY_ID,BRANCH_ID,CUSTOMER_NAME) select isnull(max(CALL_ID),0)+1," & D & ",2,1,'Dash " & N & "' from ELMEVEX_CRM_COLD_CALL returning CALL_ID")
        Press(Form, "ButtonShow")
        Assert.That(Messages, [Is].Empty)
        ' After holds each count's rise over Before, so rows that were already on that day do not
        ' change the result.
        Dim After = Grid(Form, "GridDashboard", 1, 2).Split(";"c).Select(Function(r) r.Split(","c)).ToDictionary(Function(r) r(0), Function(r) Val(r(1)) - Before(r(0)))
        Assert.That(String.Join(",", After.Values), [Is].EqualTo("1,1,2,1,1"), "this company's documents of the day; the other company's cold call left out")

        ' A from date after the to date is refused.
        Find(Form, "DateTimePickerFromDate").Value = Day.AddDays(1)
        Press(Form, "ButtonShow")
        Assert.That(Messages, [Is].EqualTo("From date should not be greater than To date;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
