' Utilities and Help: Report Scheduler (frmReportScheduler, ReportSchedularSave into ELMEVEX_Report_Schedular),
' Contact Us and User Guide (FormContactHelp) and Restore Database (the outside program BACKUP_RESTORE.exe).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class AdminUtilitiesTest

    ''' <summary>
    ''' The scheduler screen is opened from the menu. Single needs exactly one frmReportScheduler
    ''' among the MDI children, so each caller disposes the form before calling again.
    ''' </summary>
    Private Shared Function Scheduler() As DataGridView
        frmLogin.FMain.MenuItemReportScheduler.PerformClick()
        Return CType(frmLogin.FMain.MdiChildren.OfType(Of frmReportScheduler).Single().Controls.Find("GridSchedule", True).First(), DataGridView)
    End Function

    <Test>
    Public Sub ReportSchedulerSavesListsAndDeletes()
        ClientSession.InMessageLoop(AddressOf SchedulerJob)
    End Sub

    Private Shared Sub SchedulerJob()
        LogIn()
        ' Now.Ticks makes the report name one that no earlier row uses.
        Dim Report = "Sales Register " & Now.Ticks, Grid = Scheduler(), Form = Grid.FindForm()
        ' The cells are id (0 for a new row), report, frequency, time and mail. Once listed again,
        ' the id cell holds the stored Schedule_Id.
        Grid.Rows.Add(0, Report, "Weekly", "09:30", "boss@example.com")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Id = Rows("select Schedule_Id from ELMEVEX_Report_Schedular where Report_Name='" & Report & "' and Frequency='Weekly' and Email_Id='boss@example.com'")
        ' Only digits may match, so exactly one row was stored: two rows would come back as "a;b".
        Assert.That(Id, Does.Match("^\d+$"), "one row stored")

        Form.Dispose()
        Grid = Scheduler() : Form = Grid.FindForm()
        Dim Row = Grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = Report)
        Assert.That(CStr(Row.Cells(0).Value) & "," & CStr(Row.Cells(3).Value), [Is].EqualTo(Id & ",09:30"), "listed again")
        ' OnUserDeletingRow is raised as a user's delete would raise it, before the row is removed
        ' from the grid. After Save, the stored row is gone and the count is 0.
        GetType(DataGridView).GetMethod("OnUserDeletingRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New DataGridViewRowCancelEventArgs(Row)})
        Grid.Rows.Remove(Row)
        ClickToolbar(Form, "Save")
        Assert.That(Messages & Rows("select count(*) from ELMEVEX_Report_Schedular where Schedule_Id=" & Id), [Is].EqualTo("Record Saved;0"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ReportSchedulerRefusesAMailWithoutAddress()
        ClientSession.InMessageLoop(AddressOf WrongMailJob)
    End Sub

    Private Shared Sub WrongMailJob()
        LogIn()
        Dim Report = "Stock " & Now.Ticks, Grid = Scheduler()
        ' An address such as "nobody" is refused at Save, and nothing is stored.
        Grid.Rows.Add(0, Report, "Daily", "08:00", "nobody")
        ClickToolbar(Grid.FindForm(), "Save")
        Assert.That(Messages & Rows("select count(*) from ELMEVEX_Report_Schedular where Report_Name='" & Report & "'"), [Is].EqualTo("Enter Valid Email Id;0"))
        Grid.FindForm().Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ContactUsAndUserGuide()
        ClientSession.InMessageLoop(AddressOf HelpJob)
    End Sub

    Private Shared Sub HelpJob()
        LogIn()
        ' The menu click runs through Answering. Messages must be empty, and the help text's
        ' second line must name the assembly version.
        Answering(Sub() frmLogin.FMain.MenuItemContactUs.PerformClick())
        Dim Help = frmLogin.FMain.MdiChildren.OfType(Of FormContactHelp).Single()
        Dim Text = CType(Help.Controls.Find("TextBoxHelp", True).First(), TextBox)
        Assert.That(Messages & Text.Lines(1), [Is].EqualTo("Version " & GetType(MdiMain).Assembly.GetName().Version.ToString()))
        Help.Dispose()
        Answering(Sub() frmLogin.FMain.MenuItemUserGuide.PerformClick())
        Help = frmLogin.FMain.MdiChildren.OfType(Of FormContactHelp).Single()
        Text = CType(Help.Controls.Find("TextBoxHelp", True).First(), TextBox)
        Assert.That(Messages & Help.Text, [Is].EqualTo("User Guide"))
        ' The user guide lists each menu item indented by four spaces.
        Assert.That(Text.Lines, Does.Contain("    Report Scheduler").And.Contain("    Contact Us"), "the menus and their items")
        Help.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ImportMastersFromAFile()
        ClientSession.InMessageLoop(AddressOf ImportJob)
    End Sub

    ''' <summary>Customers, then a category, from files whose first line names the columns; a repeated name refuses the import.</summary>
    Private Shared Sub ImportJob()
        LogIn()
        frmLogin.FMain.MenuItemImportMasters.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of Form1).Single(), N = CStr(Now.Ticks)
        Dim Master = CType(Form.Controls.Find("ComboBoxMaster", True).First(), ComboBox), File = CType(Form.Controls.Find("TextBoxFile", True).First(), TextBox)
        Dim Import = CType(Form.Controls.Find("ButtonImport", True).First(), Button)
        ' Import with no file chosen is refused before anything is read.
        Answering(Sub() Import.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Select the file to import;"))

        File.Text = IO.Path.Combine(IO.Path.GetTempPath(), "import" & N & ".csv")
        ' The first line names the columns, and lines end with vbLf. N ties the file and the rows
        ' to this run.
        IO.File.WriteAllText(File.Text, "Customer_Name,City,EmailId" & vbLf & "Imp A " & N & ",Pune,a@x.com" & vbLf & "Imp B " & N & ",Goa,b@x.com" & vbLf)
        Master.Text = "Customer"
        Answering(Sub() Import.PerformClick())
        Dim Stored = "select Customer_Name,City,Company_Id,Active,Customer_Code<>'' from ELMEVEX_CUSTOMER_MST where Customer_Name like 'Imp _ " & N & "' order by Customer_Name"
        ' Imported customers get the signed-in company gblCompId, Active Y and a non-empty
        ' Customer_Code. The comparison comes back as "true".
        Assert.That(Messages & Rows(Stored), [Is].EqualTo("2 Records Imported;Imp A " & N & ",Pune," & gblCompId & ",Y,true;Imp B " & N & ",Goa," & gblCompId & ",Y,true"))
        Answering(Sub() Import.PerformClick())
        ' Importing the same file again is refused at its first existing name, and no row is
        ' added: the count stays 2.
        Assert.That(Messages & Rows("select count(*) from ELMEVEX_CUSTOMER_MST where Customer_Name like 'Imp _ " & N & "'"), [Is].EqualTo("Customer Imp A " & N & " Already Exists;2"))

        IO.File.WriteAllText(File.Text, "Category_Description,CHSNCode" & vbLf & "Imp Cat " & N & ",8471" & vbLf)
        Master.Text = "Category"
        Answering(Sub() Import.PerformClick())
        Assert.That(Messages & Rows("select CHSNCode,Active from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Description='Imp Cat " & N & "'"), [Is].EqualTo("1 Records Imported;8471,Y"))
        ' The temporary file is removed once both imports are done.
        IO.File.Delete(File.Text)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub RestoreWithoutTheRestoreProgram()
        ClientSession.InMessageLoop(AddressOf RestoreJob)
    End Sub

    ''' <summary>BACKUP_RESTORE.exe is an outside program; where it is missing, starting it fails before the client saves and ends.</summary>
    Private Shared Sub RestoreJob()
        LogIn()
        ' The program is looked for in the current directory and must be absent there. The menu
        ' click then throws Win32Exception, and the main window stays open.
        Assert.That(IO.File.Exists("BACKUP_RESTORE.exe"), [Is].False)
        Assert.Throws(Of ComponentModel.Win32Exception)(Sub() frmLogin.FMain.MenuItemRestoreDB.PerformClick())
        Assert.That(frmLogin.FMain.IsDisposed, [Is].False, "the program runs on")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
