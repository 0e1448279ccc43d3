' Admin > Update Device ID opens FormTomsConnect (Tag R): the test's own user found by its code
' (ELMEVEX_UserHelp_Device), its device id and IMEI numbers stored through UserDeviceIdUpdate and shown again when
' the user is found on a new screen.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Checks the device id screen against the user master. A test user is inserted directly, found on
''' the screen by its code with Enter, and given a device id and two IMEI numbers, which are read
''' back from the table. A second screen must show the stored values again. The other test clicks
''' update with a code typed but never looked up, and expects a refusal that keeps the typed device
''' id.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TomsConnectTest

    Private Shared Sub FindUser(ByVal Form As FormTomsConnect, ByVal Code As String)
        Form.txtCode.Text = Code
        ' OnKeyDown is protected, so Enter is raised on the code box by reflection. No box may be
        ' shown, which means the code was found.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.txtCode, {New KeyEventArgs(Keys.Enter)}))
        Assert.That(Messages, [Is].Empty)
    End Sub

    <Test>
    Public Sub DeviceIdStoredAndShownAgain()
        ClientSession.InMessageLoop(AddressOf DeviceJob)
    End Sub

    Private Shared Sub DeviceJob()
        LogIn()
        ' Mod binds before &, so the code is "dev" followed by the tick count's last eight digits
        ' at most.
        Dim Code = "dev" & Now.Ticks Mod 100000000
        ' The new id is max(User_Id)+1, taken inside the insert, and returning hands it back to
        ' the test.
        Dim Id = Rows("insert into ELMEVEX_User_Mst (User_Id,User_Code,User_Name,User_Active,Special_User) select max(User_Id)+1,'" & Code & "','Device User','Y','N' from ELMEVEX_User_Mst returning User_Id")
        frmLogin.FMain.MnuUpdateDeviceid.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormTomsConnect).Single()
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        FindUser(Form, Code)
        ' The code box's Tag holds the found user's id, and the name box holds the user's name.
        Assert.That(Form.txtCode.Tag & "," & Form.TxtName.Text, [Is].EqualTo(Id & ",Device User"))
        Form.txtdeviceid.Text = "DEV-" & Code : Form.txtImeno1.Text = "356938035643809" : Form.txtImeno2.Text = "356938035643817"
        Answering(Sub() Form.cmdChange.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Record  Updated;"))
        Assert.That(Rows("select Deviceid,IMEINO1,IMEINO2 from ELMEVEX_User_Mst where User_Id=" & Id), [Is].EqualTo("DEV-" & Code & ",356938035643809,356938035643817"))
        Assert.That(Form.txtCode.Text & Form.txtdeviceid.Text, [Is].Empty, "cleared after the update")
        Form.Dispose()

        frmLogin.FMain.MnuUpdateDeviceid.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormTomsConnect).Single()
        FindUser(Form, Code)
        Assert.That(Form.txtdeviceid.Text & "," & Form.txtImeno1.Text & "," & Form.txtImeno2.Text, [Is].EqualTo("DEV-" & Code & ",356938035643809,356938035643817"), "shown again")
        Form.Dispose()
        ' The inserted user is removed only after both screens have used it.
        Rows("delete from ELMEVEX_User_Mst where User_Id=" & Id & " returning User_Id")
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub UpdateWithNoUserFoundIsRefused()
        ClientSession.InMessageLoop(AddressOf NoUserJob)
    End Sub

    Private Shared Sub NoUserJob()
        LogIn()
        frmLogin.FMain.MnuUpdateDeviceid.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormTomsConnect).Single()
        ' The code is typed without Enter, so no user is looked up before the update.
        Form.txtCode.Text = "admin" : Form.txtdeviceid.Text = "DEV-1" : Form.txtImeno1.Text = "356938035643809"
        Answering(Sub() Form.cmdChange.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Select the USer;"), "the code typed but not looked up: no user chosen")
        Assert.That(Form.txtdeviceid.Text, [Is].EqualTo("DEV-1"), "kept to be sent once a user is found")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
