' The login job: frmLogin checks the user through the web-service stand-in and its database, which
' test.sh starts and loads fresh (company 1, branch 1, user admin with password admin).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class LoginTest

    ''' <summary>
    ''' The test runner's process reads its own config, not the client's: the client's settings
    ''' (the other hosts it calls, pointed at this machine) are applied from ELMEVEX.exe.config.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub UseTheClientConfig()
        Dim Config As New Xml.XmlDocument
        Config.Load(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "ELMEVEX.exe.config"))
        For Each Setting As Xml.XmlElement In Config.SelectNodes("//My.MySettings/setting")
            My.MySettings.Default(Setting.GetAttribute("name")) = Setting.SelectSingleNode("value").InnerText
        Next
    End Sub

    ''' <summary>The login screen as the splash screen opens it, with the LoginRet data set.</summary>
    Private Shared Function OpenLogin() As frmLogin
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Return Login
    End Function

    ''' <summary>Clicks Login; returns the captions of the message boxes it showed, which are closed.</summary>
    Private Shared Function ClickLogin(ByVal Login As frmLogin, ByVal UserCode As String, ByVal Password As String) As String
        Dim Shown As String = ""
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then Shown &= f.Text & ";" : f.Close()
                                    Next
                                End Sub
        Closer.Start()
        Login.txtUserCode.Text = UserCode
        Login.txtPassword.Text = Password
        Login.BtnLogin.PerformClick()
        Closer.Stop()
        Return Shown
    End Function

    ''' <summary>Runs Body inside a message loop, as the program's screens run, and rethrows what it threw.</summary>
    Private Shared Sub InMessageLoop(ByVal Body As Action)
        Dim Failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim Starter As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Starter.Tick, Sub()
                                     Starter.Stop()
                                     Try
                                         Body()
                                     Catch ex As Exception
                                         Failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                     Application.ExitThread()
                                 End Sub
        Starter.Start()
        Application.Run()
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    <Test>
    Public Sub WrongPasswordIsRefusedAndRightOneOpensTheMainWindow()
        InMessageLoop(AddressOf LoginJob)
    End Sub

    Private Shared Sub LoginJob()
        ' A main window opened by an earlier login stays the same until this login succeeds.
        Dim Before As MdiMain = frmLogin.FMain
        Dim Login As frmLogin = OpenLogin()
        Assert.That(Login.cboCompany.Text, [Is].EqualTo("Demo Trading Company"))

        Assert.That(ClickLogin(Login, "admin", "wrong"), [Is].Not.Empty, "a wrong password shows a message")
        Assert.That(frmLogin.FMain, [Is].SameAs(Before))
        Assert.That(Login.txtPassword.Text, [Is].Empty)
        Assert.That(ClickLogin(Login, "nobody", "admin"), [Is].Not.Empty, "an unknown user code shows a message")
        Assert.That(frmLogin.FMain, [Is].SameAs(Before))

        Assert.That(ClickLogin(Login, "ADMIN", "admin"), [Is].Empty)
        Assert.That(frmLogin.FMain, [Is].Not.Null.And.Not.SameAs(Before))
        Assert.That(frmLogin.FMain.Visible, [Is].True)
        Assert.That(gblUserId, [Is].EqualTo(1))
        Assert.That(gblCompDet.Company, [Is].EqualTo("Demo Trading Company"))
        Assert.That(gblBranchDet.Branch_Name, [Is].EqualTo("Head Office"))
        Assert.That(gblFiscalYear, Does.Match("^\d{4}-\d{4}$"))
        Assert.That(gblLogId, [Is].GreaterThan(0), "the login is recorded in TblLoginOut")
    End Sub

End Class
End Namespace
