' The Admin logs: Company Log (FormCompanyLoginNew) and Branch Log (FormBranchLog) keep the companies and branches a
' user may open (CompanyLogsave, BranchLogsave, BranchLogDelete); Log In & Log Out History (LoginHistory) lists the
' logins between two dates.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class AdminLogsTest

    ''' <summary>
    ''' Single throws when no form or more than one form of exactly that type is open, which fails
    ''' the test.
    ''' </summary>
    Private Shared Function Opened(ByVal Screen As Type) As Form
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
    End Function

    ''' <summary>A user of its own (flagged Branch Log); returns its id.</summary>
    Private Shared Function NewUser(ByVal Name As String) As String
        ' Id and code come from max(User_Id)+1, and coalesce gives 1 on an empty table; with max
        ' 41 the user gets id 42 and code U42.
        Return Rows("insert into ELMEVEX_User_Mst (User_Id,User_Code,User_Name,User_Active,Branch_Log) select coalesce(max(User_Id),0)+1,'U'||(coalesce(max(User_Id),0)+1),'" & Name & "','Y','Y' from ELMEVEX_User_Mst returning User_Id")
    End Function

    ''' <summary>Picks the user by name (F2 in the user box) and, when Pick is given, Pick in the grid's first row (F2 there).</summary>
    Private Shared Sub Fill(ByVal Form As Form, ByVal User As String, ByVal GridName As String, ByVal Pick As String)
        ' Typing the name and pressing F2 runs the form's lookup, which, as the "found again"
        ' checks show, also reloads the user's saved rows.
        CType(Form.Controls.Find("txtUserName", True).First(), TextBox).Text = User
        OpeningStockTest.F2(Form, "txtUserName")
        If Pick = "" Then Exit Sub
        ' SetActiveCell takes column then row, so (1, 1) is the first cell of the first row.
        Dim Grid = CType(Form.Controls.Find(GridName, True).First(), AxFPSpreadADO.AxfpSpread)
        Grid.SetActiveCell(1, 1)
        ' The grid's key handler is private, so it is found by reflection and invoked with a
        ' made-up F2 key event, while Picking answers the lookup with Pick.
        Dim Handler = Form.GetType().GetMethod(GridName & "_KeyDownEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        AdminScreensTest.Picking(Pick, Sub() Handler.Invoke(Form, {Grid, New AxFPSpreadADO._DSpreadEvents_KeyDownEvent With {.keyCode = Keys.F2}}))
    End Sub

    Private Shared Function GridText(ByVal Form As Form, ByVal GridName As String) As String
        Dim Grid = CType(Form.Controls.Find(GridName, True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Texts As New List(Of String)
        ' Grid rows count from 1. Only column 1 of the non-empty rows is collected, so two saved
        ' rows read "A,B" and blank spare rows add nothing.
        For r As Integer = 1 To Grid.MaxRows
            Grid.Row = r : Grid.Col = 1
            If Grid.Text <> "" Then Texts.Add(Grid.Text)
        Next
        Return String.Join(",", Texts)
    End Function

    <Test>
    Public Sub CompanyLogSavedRefusedFoundDeleted()
        ClientSession.InMessageLoop(AddressOf CompanyLogJob)
    End Sub

    Private Shared Sub CompanyLogJob()
        LogIn()
        Dim User = "Log User " & Now.Ticks, UserId = NewUser(User)
        Dim Company = AdminScreensTest.NewCompany()
        Dim Saved = "select C.Company_Name from TBl_Companylog_Dtl L join ELMEVEX_COMPANY_MST C on C.Company_Id = L.Company_Id where L.UserId = " & UserId
        frmLogin.FMain.MenuItemCompanyLog.PerformClick()
        Dim Form = Opened(GetType(FormCompanyLoginNew))
        ' Saving with nothing picked must stop at the user check before the company check.
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        ' Each message text is followed by ";".
        Assert.That(Messages, [Is].EqualTo("Please Select the User ;"))
        Fill(Form, User, "AxfpSpreadCompany", "")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Company ;"))
        ' The same user is picked again, now with the company placed in the grid.
        Fill(Form, User, "AxfpSpreadCompany", Company)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows(Saved), [Is].EqualTo(Company))

        ' Found again; saved again in Edit mode it stays once.
        Fill(Form, User, "AxfpSpreadCompany", "")
        ' Picking the user alone brings the saved company back into the grid.
        Assert.That(GridText(Form, "AxfpSpreadCompany"), [Is].EqualTo(Company), "found again")
        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Saving again in Edit mode must leave the company stored once, not twice.
        Assert.That(Rows(Saved), [Is].EqualTo(Company), "saved again once")
        Fill(Form, User, "AxfpSpreadCompany", "")
        ClickToolbar(Form, "Delete")
        ' Delete first asks for confirmation, then reports the delete.
        Assert.That(Messages, [Is].EqualTo("Do U Want Delete ? ;Record Deleted;"))
        Assert.That(Rows(Saved), [Is].Empty)
        ' The form and the main window are disposed, so the next job's LogIn starts a new main
        ' window.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BranchLogSavedFoundDeleted()
        ClientSession.InMessageLoop(AddressOf BranchLogJob)
    End Sub

    Private Shared Sub BranchLogJob()
        LogIn()
        Dim User = "Branch User " & Now.Ticks, UserId = NewUser(User), Branch = "Br " & Now.Ticks
        ' The branch belongs to the signed-in company, so the grid's branch lookup can offer it.
        Rows("insert into ELMEVEX_COMPANY_BRANCH (Branch_Id,Branch_Name,Company_Id,Active) select coalesce(max(Branch_Id),0)+1,'" & Branch & "'," & gblCompId & ",'Y' from ELMEVEX_COMPANY_BRANCH returning Branch_Id")
        Dim Saved = "select B.Branch_Name from TBl_Branchlog_Dtl L join ELMEVEX_COMPANY_BRANCH B on B.Branch_Id = L.Branch_Id where L.UserId = " & UserId
        frmLogin.FMain.MenuItemBranchLog.PerformClick()
        Dim Form = Opened(GetType(FormBranchLog))
        ClickToolbar(Form, "Add")
        Fill(Form, User, "AxfpSpreadBranch", Branch)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows(Saved), [Is].EqualTo(Branch))
        Fill(Form, User, "AxfpSpreadBranch", "")
        Assert.That(GridText(Form, "AxfpSpreadBranch"), [Is].EqualTo(Branch), "found again")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo("Do U Want Delete ? ;Record Deleted;"))
        Assert.That(Rows(Saved), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub LoginHistoryShownForTheUserAndDates()
        ClientSession.InMessageLoop(AddressOf LoginHistoryJob)
    End Sub

    Private Shared Sub LoginHistoryJob()
        LogIn()
        Dim User = "Hist User " & Now.Ticks, UserId = NewUser(User)
        ' The login row is written directly with fixed in and out times, so the grid text expected
        ' below is known in advance; BranchId is 0.
        Rows("insert into TblLoginOut (LogId,CompanyId,BranchId,UserId,LoginTime,LogOutTime) select coalesce(max(LogId),0)+1," & gblCompId & ",0," & UserId & ",'2020-03-04 09:15','2020-03-04 18:30' from TblLoginOut returning LogId")
        frmLogin.FMain.MenuItemLoginHistory.PerformClick()
        Dim Form = Opened(GetType(LoginHistory))
        Dim Load = Sub() Answering(Sub() CType(Form.Controls.Find("ButtonLoad", True).First(), Button).PerformClick())
        Dim FromDate = CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker)
        Dim ToDate = CType(Form.Controls.Find("DateTimePickerToDate", True).First(), DateTimePicker)
        CType(Form.Controls.Find("TextBoxUser", True).First(), TextBox).Text = User
        OpeningStockTest.F2(Form, "TextBoxUser")
        ' A From date after the To date must be refused before any search.
        FromDate.Value = #3/5/2020# : ToDate.Value = #3/4/2020#
        Load()
        Assert.That(Messages, [Is].EqualTo("From Date Should not be Greater than To Date;"))
        ' A range that starts the day after the row's day finds nothing.
        FromDate.Value = #3/5/2020# : ToDate.Value = #3/31/2020#
        Load()
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"))
        ' Moving From back brings the row's day into the range.
        FromDate.Value = #3/1/2020#
        Load()
        Assert.That(Messages, [Is].Empty)
        Dim Grid = CType(Form.Controls.Find("GridDtls", True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Cells As New List(Of String)
        For c As Integer = 1 To Grid.MaxCols
            Grid.Row = 1 : Grid.Col = c : Cells.Add(Grid.Text)
        Next
        ' One row is expected: user, company name, an empty cell, then both times shown day first.
        Assert.That(Grid.MaxRows & ":" & String.Join("|", Cells), [Is].EqualTo("1:" & User & "|" & Rows("select Company_Name from ELMEVEX_COMPANY_MST where Company_Id = " & gblCompId) & "||04/03/2020 09:15|04/03/2020 18:30"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CustomerLogSavedFoundDeleted()
        ClientSession.InMessageLoop(AddressOf CustomerLogJob)
    End Sub

    Private Shared Sub CustomerLogJob()
        ' The users and the customer are made before LogIn.
        Dim N = CStr(Now.Ticks), User = "Sales User " & N, Customer = "Log Customer " & N
        Dim UserId = NewUser(User), Other = NewUser("Other User " & N)
        ' Both users get the SalesMan and Customer_Log flags; only the first will have a customer.
        Rows("update ELMEVEX_User_Mst set SalesMan = 'Y', Customer_Log = 'Y' where User_Id in (" & UserId & "," & Other & ") returning User_Id")
        ' The customer is placed in the Sundry Debtors group through the select, so no row is
        ' inserted if that group is missing.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select (select isnull(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST)," &
             "'" & Customer & "',1,'Y',0,Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        ' One UPDATE is built from the table's columns so that the new customer's NULLs become ''
        ' for citext, '19000101' for timestamp and 0 for the number types. A NULL int4 column X
        ' becomes X=coalesce(X,0). The six quotes in the statement are an empty SQL literal once
        ' quoted.
        Rows("do $$ begin execute (select 'update ELMEVEX_CUSTOMER_MST set ' || string_agg(column_name || '=coalesce(' || column_name || ',' ||" &
             " case when udt_name='citext' then '''''' when udt_name like 'timestamp%' then '''19000101''' else '0' end || ')', ',') ||" &
             " ' where Customer_Name=''" & Customer & "''' from information_schema.columns" &
             " where table_name='elmevex_customer_mst' and udt_name in ('citext','int4','int8','numeric','timestamp')); end $$")
        Dim Saved = "select C.Customer_Name from tbl_CustomerLog_dtl L join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = L.Customer_Id where L.userID = " & UserId
        LogIn()
        frmLogin.FMain.MenuItemCustomerLog.PerformClick()
        Dim Form = Opened(GetType(FormCustomerLog))
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the User ;"))
        CType(Form.Controls.Find("txtUserName", True).First(), TextBox).Text = User
        OpeningStockTest.F2(Form, "txtUserName")
        Dim Grid = CType(Form.Controls.Find("AxfpSpreadCompany", True).First(), AxFPSpreadADO.AxfpSpread)
        ' The customer goes in column 2 of row 1, the cell read back below.
        Grid.SetActiveCell(2, 1)
        Dim Handler = Form.GetType().GetMethod("AxfpSpreadCompany_KeyDownEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        AdminScreensTest.Picking(Customer, Sub() Handler.Invoke(Form, {Grid, New AxFPSpreadADO._DSpreadEvents_KeyDownEvent With {.keyCode = Keys.F2}}))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows(Saved), [Is].EqualTo(Customer))
        CType(Form.Controls.Find("txtUserName", True).First(), TextBox).Text = User
        OpeningStockTest.F2(Form, "txtUserName")
        Grid.Row = 1 : Grid.Col = 2
        Assert.That(Grid.Text, [Is].EqualTo(Customer), "found again")
        ' Switching to a user with no customers must empty the cell rather than keep the previous
        ' user's customer.
        CType(Form.Controls.Find("txtUserName", True).First(), TextBox).Text = "Other User " & N
        OpeningStockTest.F2(Form, "txtUserName")
        Grid.Row = 1 : Grid.Col = 2
        Assert.That(Grid.Text, [Is].Empty, "a user without customers shows none of the user found before")
        CType(Form.Controls.Find("txtUserName", True).First(), TextBox).Text = User
        OpeningStockTest.F2(Form, "txtUserName")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo("Do U Want Delete ? ;Record Deleted;"))
        Assert.That(Rows(Saved), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub FiscalYearUpdated()
        ClientSession.InMessageLoop(AddressOf FiscalYearJob)
    End Sub

    Private Shared Sub FiscalYearJob()
        LogIn()
        ' The fiscal year in force for the session's company and branch.
        Dim Year = "select FinYear from ELMEVEX_PARAMETERS_MST where Company_Id = " & gblCompDet.CompanyId & " and Branch_ID = " & gblBranchDet.Branch_Id
        Dim Before = Rows(Year)
        frmLogin.FMain.MenuItemFiscalYearUpdate.PerformClick()
        Dim Form = Opened(GetType(FormFinancialyearUpdate))
        Dim Box = CType(Form.Controls.Find("cboFinyear", True).First(), ComboBox)
        Assert.That(Box.Text, [Is].EqualTo(Before), "shows the year in force")
        ' One less than the year in force is saved, then read back from the table.
        Box.Text = CStr(Val(Before) - 1)
        Answering(Sub() CType(Form.Controls.Find("ButtonSave", True).First(), Button).PerformClick())
        Assert.That(Messages, [Is].EqualTo("Record  Saved;Log off to effect in Transaction;"))
        Assert.That(Rows(Year), [Is].EqualTo(CStr(Val(Before) - 1)))
        ' The year in force is written back so later tests see it.
        Rows("update ELMEVEX_PARAMETERS_MST set FinYear = '" & Before & "' where Company_Id = " & gblCompDet.CompanyId & " and Branch_ID = " & gblBranchDet.Branch_Id & " returning FinYear")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BackupWritesTheDatabaseDump()
        ClientSession.InMessageLoop(AddressOf BackupJob)
    End Sub

    Private Shared Sub BackupJob()
        LogIn()
        Dim Marker = "Backup Co " & Now.Ticks
        ' An inactive company with a unique name marks the data; the dump written afterwards must
        ' contain it.
        Rows("insert into ELMEVEX_COMPANY_MST (Company_Id,Company_Code,Company_Name,Active) select coalesce(max(Company_Id),0)+1,'BK','" & Marker & "','N' from ELMEVEX_COMPANY_MST returning Company_Id")
        Answering(Sub() frmLogin.FMain.MenuItemBackup.PerformClick())
        ' The message ends in the path of the .sql file written, which the pattern captures.
        Assert.That(Messages, Does.Match("^Database backup saved to (/tmp/\S+\.sql);$"))
        ' The path is the message minus its fixed prefix and trailing ";".
        Dim File = Messages.Substring("Database backup saved to ".Length).TrimEnd(";"c)
        Assert.That(IO.File.ReadAllText(File), Does.Contain(Marker), "the dump holds the rows saved before it")
        IO.File.Delete(File)
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CalculatorStarted()
        ClientSession.InMessageLoop(AddressOf CalculatorJob)
    End Sub

    ''' <summary>The calculator is an outside program found by name: here a script "Calc" on the PATH that leaves a file.</summary>
    Private Shared Sub CalculatorJob()
        ' A unique folder holds a shell script named Calc that only creates the "started" file.
        Dim Folder = IO.Path.Combine(IO.Path.GetTempPath(), "calc" & Now.Ticks), Started = IO.Path.Combine(Folder, "started")
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(IO.Path.Combine(Folder, "Calc"), "#!/bin/sh" & vbLf & "touch '" & Started & "'" & vbLf)
        ' The wait ensures the script is executable before the menu tries to run it.
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(Folder, "Calc")).WaitForExit()
        ' Putting the folder first on PATH makes this Calc the one found by name.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        LogIn()
        Answering(Sub() frmLogin.FMain.MenuItemCalculator.PerformClick())
        Dim Waited = Diagnostics.Stopwatch.StartNew()
        ' The file is polled every 100 ms for up to 5 seconds.
        While Not IO.File.Exists(Started) AndAlso Waited.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(100)
        End While
        ' An empty Messages joined to True reads "True"; any message or a missing file gives
        ' something else.
        Assert.That(Messages & IO.File.Exists(Started), [Is].EqualTo("True"), "Calc started, no message")
        IO.Directory.Delete(Folder, True)
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub MailLogShowsTheMailsSent()
        ClientSession.InMessageLoop(AddressOf MailLogJob)
    End Sub

    ''' <summary>A mail sent as the program sends (System.Net.Mail to the pickup folder of the client's config), then listed.</summary>
    Private Shared Sub MailLogJob()
        LogIn()
        Dim Config As New Xml.XmlDocument
        Config.Load(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "ELMEVEX.exe.config"))
        Dim Folder = Config.SelectSingleNode("//smtp/specifiedPickupDirectory/@pickupDirectoryLocation").Value
        ' ConfigurationManager is loaded by name through reflection, and the smtp section is
        ' changed late-bound through Object.
        Dim Smtp As Object = Type.GetType("System.Configuration.ConfigurationManager, System.Configuration, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a").
            GetMethod("GetSection", {GetType(String)}).Invoke(Nothing, {"system.net/mailSettings/smtp"})
        ' The section in this process is pointed at the pickup folder, so mail sent the way the
        ' program sends lands there.
        Smtp.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
        Smtp.SpecifiedPickupDirectory.PickupDirectoryLocation = Folder
        IO.Directory.CreateDirectory(Folder)
        Dim N = CStr(Now.Ticks), Address = "buyer" & N & "@example.com"
        Using Client As New Net.Mail.SmtpClient() With {.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory, .PickupDirectoryLocation = Folder}
            Client.Send("elmevex@localhost", Address, "Invoice " & N, "Please find the invoice.")
        End Using
        frmLogin.FMain.MenuItemMailLogStatus.PerformClick()
        Dim Form = Opened(GetType(FormMaillogStatus))
        CType(Form.Controls.Find("TextBoxTo", True).First(), TextBox).Text = Address
        Dim FromDate = CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker)
        Dim Load = Sub() Answering(Sub() CType(Form.Controls.Find("ButtonLoad", True).First(), Button).PerformClick())
        FromDate.Value = Today.AddDays(1)
        Load()
        Assert.That(Messages, [Is].EqualTo("From Date Should not be Greater than To Date;"))
        FromDate.Value = Today
        Load()
        Assert.That(Messages, [Is].Empty)
        Dim Grid = CType(Form.Controls.Find("GridDtls", True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Cells As New List(Of String)
        ' Column 1 is skipped; the row must hold the address, the subject and an empty last cell.
        For c As Integer = 2 To Grid.MaxCols
            Grid.Row = 1 : Grid.Col = c : Cells.Add(Grid.Text)
        Next
        Assert.That(Grid.MaxRows & ":" & String.Join("|", Cells), [Is].EqualTo("1:" & Address & "|Invoice " & N & "|"))
        ' An address that matches no mail finds nothing.
        CType(Form.Controls.Find("TextBoxTo", True).First(), TextBox).Text = "nobody" & N
        Load()
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ShortcutsSavedForTheUser()
        ClientSession.InMessageLoop(AddressOf ShortcutsJob)
    End Sub

    Private Shared Sub ShortcutsJob()
        LogIn()
        ' A first user, made on User Registration and given the administrator's rights on User Privileges: no shortcuts yet.
        UserAdminTest.NewUser("S").Dispose()
        ' The user just made has the highest User_Id.
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        Dim UserId = Rows("select User_Id from ELMEVEX_User_Mst where User_Code = '" & Code & "'")
        IO.Directory.CreateDirectory("C:/XmlData") ' the folder the screens write their copy of what they send to (C:\XmlData, relative here)
        frmLogin.FMain.MenuItemUserRights.PerformClick()
        Dim Privileges = Opened(GetType(frmUserRights))
        CType(Privileges.Controls.Find("tbuserCode", True).First(), TextBox).Text = Code
        OpeningStockTest.F2(Privileges, "tbuserCode")
        ' Picking "admin" through BtnRepeat copies the administrator's rights to the new user.
        AdminScreensTest.Picking("admin", Sub() CType(Privileges.Controls.Find("BtnRepeat", True).First(), Button).PerformClick())
        Answering(Sub() CType(Privileges.Controls.Find("btnSave", True).First(), Button).PerformClick())
        Privileges.Dispose()
        Dim Rights = "select count(*) from tblUserRights"
        ' The rights count is kept to prove that saving shortcuts leaves tblUserRights unchanged.
        Dim RightsBefore = Rows(Rights)

        frmLogin.FMain.MnuShortcuts.PerformClick()
        Dim Form = CType(Opened(GetType(frmUserShortcuts)), frmUserShortcuts)
        Dim Save = Sub() Answering(Sub() Form.btnSave.PerformClick())
        ' Saving with no user picked is refused.
        Save()
        Assert.That(Messages, [Is].EqualTo("Pls Select the UserCode;"))
        Form.tbuserCode.Text = Code
        OpeningStockTest.F2(Form, "tbuserCode")
        ' Top nodes are menus and their children are items; Single requires exactly one "City
        ' Master" item across them.
        Dim City = Form.tv1.Nodes.Cast(Of TreeNode).SelectMany(Function(t) t.Nodes.Cast(Of TreeNode)).Single(Function(n) n.Text = "City Master")
        ' ImageIndex 0 marks an item not shown.
        Assert.That(City.ImageIndex, [Is].EqualTo(0), "not shown yet")
        Form.tv1.SelectedNode = City
        ' OnDoubleClick is protected, so it is invoked through reflection to mark the item shown.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.tv1, {EventArgs.Empty})
        Save()
        Assert.That(Messages, [Is].EqualTo("Saved !;Do You Want to Close ?;"), "saved, and closed as the shortcut list is open")
        Assert.That(Rows("select MenuName, DisplayName, Parent from tblUserShortcuts where UserId = " & UserId & " and Product = 'T' and Visible = 'Y'"),
                    [Is].EqualTo("MnuCity,City Master,N"), "the one menu marked shown")
        ' SlNo starts at 1, and two Parent values mean that both top menus and items are stored.
        Assert.That(Rows("select min(SlNo), count(distinct Parent) from tblUserShortcuts where UserId = " & UserId), [Is].EqualTo("1,2"), "one row per menu, top menus and items")
        Assert.That(Rows(Rights), [Is].EqualTo(RightsBefore), "the rights stay as they were")
        Dim Saved = Rows("select count(*) from tblUserShortcuts where UserId = " & UserId)
        frmLogin.FMain.MnuShortcuts.PerformClick()
        Form = CType(Opened(GetType(frmUserShortcuts)), frmUserShortcuts)
        Form.tbuserCode.Text = Code
        OpeningStockTest.F2(Form, "tbuserCode")
        Save()
        ' Saving again leaves the count as it was, because the user's rows are replaced, not
        ' added.
        Assert.That(Rows("select count(*) from tblUserShortcuts where UserId = " & UserId), [Is].EqualTo(Saved), "saved again, replaced")
        IO.Directory.Delete("C:/XmlData", True)
        frmLogin.FMain.Dispose()

        ' The user's next login: the shortcut pane lists it, and a double click opens its screen.
        LogIn(User:=Code, Password:="pw" & Code.Substring(1))
        ' An empty Messages joined to gblUserId equals UserId only when no message was shown.
        Assert.That(Messages & gblUserId, [Is].EqualTo(UserId), "signed in as the user")
        ' Only the pane that has been created is taken.
        Dim Pane = frmLogin.FMain.MdiChildren.OfType(Of FrmDisplayShortcuts).Single(Function(f) f.Created)
        ' Each item shows the display name and, in its second column, the menu name.
        Assert.That(String.Join(";", Pane.LstDisplay.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "," & i.SubItems(1).Text)), [Is].EqualTo("City Master,MnuCity"))
        Pane.LstDisplay.Items(0).Selected = True
        Answering(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Pane.LstDisplay, {EventArgs.Empty}))
        ' An empty Messages joined to the count reads "1" when exactly one city screen opened and
        ' nothing was shown.
        Assert.That(Messages & frmLogin.FMain.MdiChildren.OfType(Of FormcityMaster).Count, [Is].EqualTo("1"), "its screen opened")
        frmLogin.FMain.Dispose()
    End Sub
End Class
End Namespace
