' The Admin jobs of users: Admin > User Registration opens FormUserMaster, which saves a user through UserSave into
' ELMEVEX_User_Mst (a name or code taken by another user refused) and finds it again through its help; User Privileges
' opens frmUserRights, which saves the menu tree of a user through sSaveUserRights into tblUserRights.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class UserAdminTest

    ''' <summary>
    ''' Searches all nested controls, not just the form's own, and takes the first match; First
    ''' throws when no control has the name, and CType throws when it is not a TextBox.
    ''' </summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>
    ''' Matches the exact type among all open forms; Single throws on none or on two, so each job
    ''' disposes a screen before opening it again.
    ''' </summary>
    Private Shared Function Opened(ByVal Screen As Type) As Form
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
    End Function

    ''' <summary>Makes a user through the registration screen: its code, name and password are Word plus N; returns the form.</summary>
    Friend Shared Function NewUser(ByVal Word As String) As Form
        ' The ticks make the code, name, password and department text unique per call, and callers
        ' recover N by dropping the one-letter word from the code.
        Dim N = Now.Ticks.ToString()
        Dim Dept = "Dept " & N
        ' The new id is one above the current maximum, or 1 on an empty table through coalesce,
        ' and doubles as the code; returning gives Rows a value to read.
        Rows("insert into ELMEVEX_Department_MST (DEPARTMENT_Id,DEPARTMENT_Code,DEPARTMENT_Description) select coalesce(max(DEPARTMENT_Id),0)+1,coalesce(max(DEPARTMENT_Id),0)+1,'" & Dept & "' from ELMEVEX_Department_MST returning DEPARTMENT_Id")
        ' The designation gets the same description as the department, so one text serves both
        ' lookup boxes below.
        Rows("insert into ELMEVEX_Designation_MST (DESIGNATION_Id,DESIGNATION_Code,DESIGNATION_Description) select coalesce(max(DESIGNATION_Id),0)+1,coalesce(max(DESIGNATION_Id),0)+1,'" & Dept & "' from ELMEVEX_Designation_MST returning DESIGNATION_Id")
        frmLogin.FMain.MenuItemNewUser.PerformClick()
        Dim Form = Opened(GetType(FormUserMaster))
        ' Add comes first; the boxes are filled only afterwards.
        ClickToolbar(Form, "Add")
        Box(Form, "TextboxCode").Text = Word & N
        Box(Form, "TextboxName").Text = Word & " " & N
        Box(Form, "TextboxPassword").Text = "pw" & N
        Box(Form, "TextBoxDepartment").Text = Dept
        ' Typed text alone in a lookup box is refused on save, as UserJob shows; here each lookup
        ' box is followed by OpeningStockTest.F2 on that box before saving.
        OpeningStockTest.F2(Form, "TextBoxDepartment")
        Box(Form, "TextBoxDesignation").Text = Dept
        OpeningStockTest.F2(Form, "TextBoxDesignation")
        ' Ticking this radio button is what makes Branch_Log read Y in UserJob's check.
        CType(Form.Controls.Find("BranchRadioYes", True).First(), RadioButton).Checked = True
        ClickToolbar(Form, "Save")
        ' Any other message fails the caller at once, before it reads the newest user from the
        ' table.
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Return Form
    End Function

    <Test>
    Public Sub UserRegistrationSaveRefuseFindAgain()
        ClientSession.InMessageLoop(AddressOf UserJob)
    End Sub

    Private Shared Sub UserJob()
        LogIn()
        frmLogin.FMain.MenuItemNewUser.PerformClick()
        Dim Form = Opened(GetType(FormUserMaster))
        ' An empty Add followed straight by Save is refused on the code first.
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the User code ;"), "an empty code is refused")
        ' With code, name and password filled but no department, the refusal moves on to the
        ' department, so the checks run in that order.
        Box(Form, "TextboxCode").Text = "X" & Now.Ticks : Box(Form, "TextboxName").Text = "X" : Box(Form, "TextboxPassword").Text = "x"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please select department;"), "a department not picked from the help is refused")
        Form.Dispose()

        Form = NewUser("U")
        ' The user with the highest User_Id is taken as the one NewUser just saved; with the word
        ' "U", a code of U123 gives N = 123.
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        Dim N = Code.Substring(1)
        ' The last column is true when the stored password differs from the typed text; IgnoreCase
        ' accepts the boolean however Rows spells it.
        Assert.That(Rows("select User_Name, Department, Branch_Log, User_Active, Password <> 'pw" & N & "' from ELMEVEX_User_Mst where User_Code = '" & Code & "'"),
                    [Is].EqualTo("U " & N & ",Dept " & N & ",Y,Y,True").IgnoreCase, "stored, the password encoded")

        ' A second Add on the same form uses a new code but the first user's name; the refusal
        ' must leave exactly one user with that name.
        ClickToolbar(Form, "Add")
        Box(Form, "TextboxCode").Text = "V" & N
        Box(Form, "TextboxName").Text = "U " & N
        Box(Form, "TextboxPassword").Text = "x"
        Box(Form, "TextBoxDepartment").Text = "Dept " & N
        OpeningStockTest.F2(Form, "TextBoxDepartment")
        Box(Form, "TextBoxDesignation").Text = "Dept " & N
        OpeningStockTest.F2(Form, "TextBoxDesignation")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same  Name Already Exists;"), "the name of another user is refused")
        Assert.That(Rows("select count(*) from ELMEVEX_User_Mst where User_Name = 'U " & N & "'"), [Is].EqualTo("1"))
        Form.Dispose()

        ' A fresh screen searched by name alone through Help fills in the code, the password as it
        ' was typed, and the department.
        frmLogin.FMain.MenuItemNewUser.PerformClick()
        Form = Opened(GetType(FormUserMaster))
        Box(Form, "TextboxName").Text = "U " & N
        ClickToolbar(Form, "Help")
        Assert.That(Box(Form, "TextboxCode").Text & "," & Box(Form, "TextboxPassword").Text & "," & Box(Form, "TextBoxDepartment").Text,
                    [Is].EqualTo(Code & ",pw" & N & ",Dept " & N), "found again, the password decoded")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub PasswordChangedForAPickedUser()
        ClientSession.InMessageLoop(AddressOf PasswordJob)
    End Sub

    Private Shared Sub PasswordJob()
        LogIn()
        ' Only the table row is needed, so the registration form is disposed at once.
        NewUser("P").Dispose()
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        Dim N = Code.Substring(1)
        frmLogin.FMain.MnuChgPwrd.PerformClick()
        Dim Form = Opened(GetType(frmChangePass))
        ' The screen opens on the signed-in admin code before any user is picked.
        Assert.That(Box(Form, "txtCode").Text, [Is].EqualTo("admin"), "the signed-in user first")
        ' Change fills in the old, new and confirm boxes, then clicks cmdChange inside Answering;
        ' each call is followed by a check of the message it produced.
        Dim Change = Sub(Old As String, NewPass As String, Confirm As String)
                         Box(Form, "txtOldPassword").Text = Old : Box(Form, "txtNewPassword").Text = NewPass : Box(Form, "txtConfirmPassword").Text = Confirm
                         Answering(Sub() CType(Form.Controls.Find("cmdChange", True).First(), Button).PerformClick())
                     End Sub
        ' The administrator is a special user: he may pick another user.
        Box(Form, "txtCode").Text = Code
        OpeningStockTest.F2(Form, "txtCode")
        Assert.That(Box(Form, "TxtName").Text, [Is].EqualTo("P " & N))
        ' The old password is right but the confirm differs, so the new-and-confirm check is the
        ' one met.
        Change("pw" & N, "new" & N, "other")
        Assert.That(Messages, [Is].EqualTo("Please Check the New And Confirm Password;"))
        ' New and confirm match, but the old password is wrong.
        Change("wrong", "new" & N, "new" & N)
        Assert.That(Messages, [Is].EqualTo("Please Check the Old Password;"))
        Change("pw" & N, "new" & N, "new" & N)
        Assert.That(Messages, [Is].EqualTo("Password  Updated;"))
        ' The expected stored text comes from the same userpasswlogin routine, so the check holds
        ' whatever that routine produces.
        Dim Encoded = New userpasswlogin().SimpleEnryptandDecrypt("new" & N).Passw
        Assert.That(Rows("select Password = '" & Encoded & "' from ELMEVEX_User_Mst where User_Code = '" & Code & "'"), [Is].EqualTo("True").IgnoreCase, "stored encoded as the login reads it")
        ' After a successful change the code box returns to admin.
        Assert.That(Box(Form, "txtCode").Text, [Is].EqualTo("admin"), "cleared back to the signed-in user")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub LogOffRecordsTheLogoutAndShowsTheLogin()
        ClientSession.InMessageLoop(AddressOf LogOffJob)
    End Sub

    Private Shared Sub LogOffJob()
        ' The program starts on its splash screen (the default instance), which opens the login window and stays, hidden.
        Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Instance
        ' My.MyProject is Friend, hence the NonPublic flag; its Forms property holds the project's
        ' default form instances, and this reaches the default SplashScreen instance that the
        ' program itself starts on.
        Dim Forms = GetType(SplashScreen).Assembly.GetType("My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
        Dim Splash = CType(Forms.GetType().GetProperty("SplashScreen", Flags).GetValue(Forms), Form)
        Splash.Show()
        ' Messages are pumped until the splash has made its login window; the loop has no time
        ' limit.
        While SplashScreen.log Is Nothing : Application.DoEvents() : End While
        ' Both windows are hidden while LogIn signs in.
        Splash.Hide() : SplashScreen.log.Hide()
        Dim Main = LogIn()
        ' gblLogId, read right after the login, names this session's TblLoginOut row, which is
        ' checked before and after log off.
        Dim LogId = gblLogId
        Assert.That(Rows("select LogOutTime is null from TblLoginOut where LogId = " & LogId), [Is].EqualTo("True").IgnoreCase, "the login recorded")
        ' The click asks first, and the expected question is the only message.
        Answering(Sub() Main.MenuItemLogOff.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do you want to log off ?;"))
        Assert.That(Rows("select LogOutTime is not null from TblLoginOut where LogId = " & LogId), [Is].EqualTo("True").IgnoreCase, "the logout recorded")
        ' The same login window is visible again with its password box emptied.
        Assert.That(SplashScreen.log.Visible AndAlso SplashScreen.log.txtPassword.Text = "", [Is].True, "back at the login")
        Assert.That(Main.Visible, [Is].False, "the main window left")
        ' The login window, the splash and the main window are disposed in turn.
        SplashScreen.log.Dispose()
        Splash.Dispose()
        Main.Dispose()
    End Sub

    <Test>
    Public Sub AdministratorButtonItemsOpenTheirScreens()
        ClientSession.InMessageLoop(AddressOf TwinsJob)
    End Sub

    Private Shared Sub TwinsJob()
        Dim Main = LogIn()
        ' Each Administrator button item is paired with the screen type it must open.
        For Each Item In New Dictionary(Of ToolStripMenuItem, Type) From {{Main.NewUserToolStripMenuItem, GetType(FormUserMaster)}, {Main.UserRightsToolStripMenuItem, GetType(frmUserRights)},
                                                                           {Main.ControlCenterToolStripMenuItem, GetType(FormParameter)}, {Main.TermsAndConditionsToolStripMenuItem, GetType(FormTermsAndConditionMaster)}}
            Answering(Sub() Item.Key.PerformClick())
            ' This local array hides the shared Opened function inside the loop.
            Dim Opened = Main.MdiChildren.Where(Function(f) f.GetType() Is Item.Value).ToArray()
            ' The count joined with the messages reads "1" only when exactly one screen opened and
            ' no message came; a message would turn it into "1" followed by that text.
            Assert.That(Opened.Length & Messages, [Is].EqualTo("1"), Item.Key.Name)
            ' Each screen is disposed before the next item is clicked.
            Opened(0).Dispose()
        Next
        Main.Dispose()
    End Sub

    <Test>
    Public Sub CustomerUserSavedRefusedFoundDeleted()
        ClientSession.InMessageLoop(AddressOf CustomerUserJob)
    End Sub

    Private Shared Sub CustomerUserJob()
        LogIn()
        Dim N = Now.Ticks.ToString()
        ' The customer id is one above the maximum (1 when the table is empty); returning hands
        ' the id back for the branch row and the final check.
        Dim CustomerId = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common) select coalesce(max(Customer_Id),0)+1,'Cust " & N & "',1,'Y','0' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        ' The branch belongs to that customer, which is why picking the branch fills the customer
        ' box below.
        Dim BranchId = Rows("insert into ELMEVEX_BRANCH_MST (Branch_Id,Customer_Id,Branch_Name) select coalesce(max(Branch_Id),0)+1," & CustomerId & ",'CBr " & N & "' from ELMEVEX_BRANCH_MST returning Branch_Id")
        frmLogin.FMain.MenuCustomerReg.PerformClick()
        Dim Form = Opened(GetType(FormCustomerUserMaster))
        ClickToolbar(Form, "Add")
        Box(Form, "TextboxCode").Text = "CU" & N : Box(Form, "TextboxName").Text = "CUser " & N : Box(Form, "TextboxPassword").Text = "cpw" & N
        ClickToolbar(Form, "Save")
        ' Code, name and password alone are refused for the missing branch.
        Assert.That(Messages, [Is].EqualTo("Please select the Customer Branch;"), "no branch")
        Box(Form, "TextBoxBranch").Text = "CBr " & N
        OpeningStockTest.F2(Form, "TextBoxBranch")
        Assert.That(Box(Form, "TextBoxCustomer").Text, [Is].EqualTo("Cust " & N), "the branch's customer")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Encoded = New userpasswlogin().SimpleEnryptandDecrypt("cpw" & N).Passw
        ' Customer_Log and Branch_Log hold the ids inserted above, and the password is compared
        ' with the routine's encoded text.
        Assert.That(Rows("select User_Name, Customer_Log, Branch_Log, User_Active, Password = '" & Encoded & "' from ELMEVEX_Customer_USER_MST where User_Code = 'CU" & N & "'"),
                    [Is].EqualTo("CUser " & N & "," & CustomerId & "," & BranchId & ",Y,True").IgnoreCase)

        ClickToolbar(Form, "Add")
        ' The same code with another name is refused with the same-name message.
        Box(Form, "TextboxCode").Text = "CU" & N : Box(Form, "TextboxName").Text = "Other" : Box(Form, "TextboxPassword").Text = "x"
        Box(Form, "TextBoxBranch").Text = "CBr " & N
        OpeningStockTest.F2(Form, "TextBoxBranch")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same  Name Already Exists;"), "the code of another customer user")
        Form.Dispose()

        frmLogin.FMain.MenuCustomerReg.PerformClick()
        Form = Opened(GetType(FormCustomerUserMaster))
        Box(Form, "TextboxCode").Text = "CU" & N
        ClickToolbar(Form, "Help")
        ' Messages leads the joined text, so the match also requires that Help showed no message.
        Assert.That(Messages & Box(Form, "TextboxName").Text & "," & Box(Form, "TextboxPassword").Text & "," & Box(Form, "TextBoxCustomer").Text & "," & Box(Form, "TextBoxBranch").Text,
                    [Is].EqualTo("CUser " & N & ",cpw" & N & ",Cust " & N & ",CBr " & N), "found again")
        ClickToolbar(Form, "Delete")
        ' Delete shows its question first, then its result; both land in Messages.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select count(*) from ELMEVEX_Customer_USER_MST where User_Code = 'CU" & N & "'"), [Is].EqualTo("0"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ExitAnsweredNoKeepsTheProgram()
        ClientSession.InMessageLoop(AddressOf ExitNoJob)
    End Sub

    ''' <summary>Exit asks first; Yes records the logout and ends the process (End), which a test inside the runner cannot take.</summary>
    Private Shared Sub ExitNoJob()
        Dim Main = LogIn()
        Dim Asked = ""
        ' The timer ticks on the UI thread every 50 ms, also while the modal box runs its own
        ' message loop, so it answers the question that PerformClick blocks on.
        Dim No As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler No.Tick, Sub()
                                ' ToArray copies the list first, because clicking No closes the
                                ' form and changes OpenForms.
                                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToArray()
                                    ' The question text is read through reflection from the
                                    ' private field msgbox_text of the box's own form class.
                                    Asked &= CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)) & ";"
                                    ' "&" is removed so that a mnemonic in the caption does not
                                    ' stop the match.
                                    f.Controls.OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "No").PerformClick()
                                Next
                            End Sub
        No.Start()
        Main.MenuItemExit.PerformClick()
        ' The timer is stopped once the click returns, so no later box is answered.
        No.Stop()
        Assert.That(Asked, [Is].EqualTo("Do You Want To Close the Application?.;"))
        ' The window still being visible and the logout time still being null show that No kept
        ' the session.
        Assert.That(Main.Visible And Rows("select LogOutTime is null from TblLoginOut where LogId = " & gblLogId) = "true", [Is].True, "still signed in")
        Main.Dispose()
    End Sub

    <Test>
    Public Sub UserRightsSavedReplacedAndApplied()
        ClientSession.InMessageLoop(AddressOf RightsJob)
    End Sub

    Private Shared Sub RightsJob()
        LogIn()
        NewUser("R").Dispose()
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        ' The id keys tblUserRights and is compared with gblUserId after the user's own login.
        Dim Id = Rows("select User_Id from ELMEVEX_User_Mst where User_Code = '" & Code & "'")
        ' The screen writes a copy of the rights it sends into C:\XmlData, a folder of the program's machine.
        IO.Directory.CreateDirectory("C:/XmlData")
        frmLogin.FMain.MenuItemUserRights.PerformClick()
        Dim Form = Opened(GetType(frmUserRights))
        Dim Save = CType(Form.Controls.Find("btnSave", True).First(), Button)
        ' Save without a user code is refused.
        Answering(Sub() Save.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Pls Select the UserCode;"), "no user picked")

        ' A new user has no rights yet: its menus made visible, City Master and Brand unticked, saved as its first rights.
        Box(Form, "tbuserCode").Text = Code
        OpeningStockTest.F2(Form, "tbuserCode")
        Dim Tree = CType(Form.Controls.Find("tv1", True).First(), TreeView)
        ' Node searches only the children of the root nodes, and Single fails when no node or two
        ' nodes carry that text.
        Dim Node = Function(Text As String) Tree.Nodes.Cast(Of TreeNode).SelectMany(Function(t) t.Nodes.Cast(Of TreeNode)).Single(Function(n) n.Text = Text)
        ' cbVisAll is ticked before the two menus are unticked.
        CType(Form.Controls.Find("cbVisAll", True).First(), CheckBox).Checked = True
        Node("City Master").Checked = False
        Node("Brand").Checked = False
        Answering(Sub() Save.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Saved !;"))
        ' The first save's row count is kept to compare after the second save.
        Dim Count = Rows("select count(*) from tblUserRights where UserId = " & Id)
        Dim Shown = "select MenuName, Enable, Visible from tblUserRights where UserId = " & Id & " and MenuName in ('MnuCity','MenuItemBrand','MenuItemUOM') order by MenuName"
        ' Rows joins columns with commas and rows with semicolons, here ordered by MenuName;
        ' unticked menus store Enable N but stay Visible Y, while the ticked UOM stores Y twice.
        Assert.That(Rows(Shown), [Is].EqualTo("MenuItemBrand,N,Y;MenuItemUOM,Y,Y;MnuCity,N,Y"))
        Form.Dispose()

        ' Picked again, the saved rights come back on the tree and are saved again in place of the first.
        frmLogin.FMain.MenuItemUserRights.PerformClick()
        Form = Opened(GetType(frmUserRights))
        Save = CType(Form.Controls.Find("btnSave", True).First(), Button)
        Box(Form, "tbuserCode").Text = Code
        ' Picking the same user again loads the saved rights back onto the tree.
        OpeningStockTest.F2(Form, "tbuserCode")
        Tree = CType(Form.Controls.Find("tv1", True).First(), TreeView)
        ' The Or is false only when City Master and Brand are unticked and UOM is ticked.
        Assert.That(Node("City Master").Checked Or Node("Brand").Checked Or Not Node("UOM").Checked, [Is].False, "shown as saved")
        Answering(Sub() Save.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Saved !;"))
        ' An equal count after saving again means the old rows were replaced, not added to.
        Assert.That(Rows("select count(*) from tblUserRights where UserId = " & Id), [Is].EqualTo(Count), "the rights replaced, not added")
        Assert.That(Rows(Shown), [Is].EqualTo("MenuItemBrand,N,Y;MenuItemUOM,Y,Y;MnuCity,N,Y"))
        Form.Dispose()
        frmLogin.FMain.Dispose()

        ' The user's next login: the two unticked items are disabled in the main window, the others not.
        LogIn(User:=Code, Password:="pw" & Code.Substring(1))
        ' The text matches Id only when no message was shown on login.
        Assert.That(Messages & gblUserId, [Is].EqualTo(Id), "signed in as the user")
        Dim Main = frmLogin.FMain
        ' Compared as arrays, element by element.
        Assert.That({Main.MnuCity.Enabled, Main.MenuItemBrand.Enabled, Main.MenuItemUOM.Enabled, Main.MenuItemUOM.Visible}, [Is].EqualTo({False, False, True, True}))
        Main.Dispose()
    End Sub

    <Test>
    Public Sub UserRightsSavedWhereTheCopyFolderIsMissing()
        ClientSession.InMessageLoop(AddressOf NoCopyFolderJob)
    End Sub

    ' C:\XmlData, where the screen writes its copy of the rights, is no folder of this machine: the rights are still saved.
    Private Shared Sub NoCopyFolderJob()
        LogIn()
        NewUser("C").Dispose()
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        ' Delete with True removes the folder together with anything inside it.
        If IO.Directory.Exists("C:/XmlData") Then IO.Directory.Delete("C:/XmlData", True)
        frmLogin.FMain.MenuItemUserRights.PerformClick()
        Dim Form = Opened(GetType(frmUserRights))
        Box(Form, "tbuserCode").Text = Code
        OpeningStockTest.F2(Form, "tbuserCode")
        Answering(Sub() CType(Form.Controls.Find("btnSave", True).First(), Button).PerformClick())
        ' StartWith lets further messages follow the save's own.
        Assert.That(Messages, Does.StartWith("Saved !;"))
        ' The join on User_Code finds the rights without a separate id lookup.
        Assert.That(Rows("select count(*) from tblUserRights r join ELMEVEX_User_Mst u on u.User_Id = r.UserId where u.User_Code = '" & Code & "'"), [Is].Not.EqualTo("0"), "the rights saved")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
