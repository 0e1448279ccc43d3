' The login job: frmLogin checks the user through the web-service stand-in and its database, which
' test.sh starts and loads fresh (company 1, branch 1, user admin with password admin).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class LoginTest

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
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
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

    <Test>
    Public Sub WrongPasswordIsRefusedAndRightOneOpensTheMainWindow()
        ClientSession.InMessageLoop(AddressOf LoginJob)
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
