' What the client's tests share: the client's settings in the test runner's process, and a message loop
' to run a job in, as the program's screens run.
Namespace ELMEVEX
<SetUpFixture>
Public Class ClientSession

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
        ' The HSN update offered at each login until it is imported is StartupAlertsTest's job; the other tests log in
        ' as a site that does not check the HSN service.
        My.MySettings.Default.IsNeedHSN = "N"
    End Sub

    ''' <summary>Runs Body inside a message loop and rethrows what it threw.</summary>
    Public Shared Sub InMessageLoop(ByVal Body As Action)
        Dim Failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Dim Starter As New System.Windows.Forms.Timer With {.Interval = 50}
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

    ''' <summary>The texts of the message boxes that Answering saw, each followed by ";".</summary>
    Public Shared Messages As String

    ''' <summary>Runs Act while a timer answers the message boxes it shows: their text is kept, Yes (or Press) is pressed where offered.</summary>
    Public Shared Sub Answering(ByVal Act As Action, Optional ByVal Press As String = "Yes")
        Messages = ""
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim Text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                            Messages &= If(Text Is Nothing, f.Text, CStr(Text.GetValue(f))) & ";"
                                            Dim Yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = Press)
                                            If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Act()
        Closer.Stop()
    End Sub

    ''' <summary>A click on the toolbar button with this Tag, as the ToolBar raises it, with its message boxes answered.</summary>
    Public Shared Sub ClickToolbar(ByVal Form As Form, ByVal Tag As String)
        Dim Bar = CType(Form.Controls.Find("tbrGeneral", True).First(), ToolBar)
        Dim Button = Bar.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Bar, {New ToolBarButtonClickEventArgs(Button)}))
    End Sub

    ''' <summary>Presses the toolbar's Print: the rows the viewer was handed under this data source name, these columns of
    ''' each joined by ",", rows by ";"; the viewer is closed.</summary>
    Public Shared Function PrintedRows(ByVal Form As Form, ByVal Source As String, ByVal ParamArray Columns As String()) As String
        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.Single(Function(d) d.Name = Source).Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    ''' <summary>The workbook that an export wrote since Before (the Excel stand-in writes a shown book, Book*.xlsx, to the temp folder).</summary>
    Public Shared Function WrittenBook(ByVal Before As Date) As ClosedXML.Excel.XLWorkbook
        Dim Book = New IO.DirectoryInfo(IO.Path.GetTempPath()).GetFiles("Book*.xlsx").Where(Function(f) f.LastWriteTime >= Before.AddSeconds(-1)).OrderBy(Function(f) f.LastWriteTime).Last()
        Return New ClosedXML.Excel.XLWorkbook(Book.FullName)
    End Function

    ''' <summary>Logs in (as admin unless another user is given) through the login screen, as the program starts; returns the main window.</summary>
    Public Shared Function LogIn(Optional ByVal Press As String = "Yes", Optional ByVal User As String = "admin", Optional ByVal Password As String = "admin") As MdiMain
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Screen As New frmLogin(cnvtToDs(domDoc))
        Screen.Show()
        Screen.txtUserCode.Text = User
        Screen.txtPassword.Text = Password
        Answering(Sub() Screen.BtnLogin.PerformClick(), Press)
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")
        Return frmLogin.FMain
    End Function

    ''' <summary>The rows that this query gives, through the web service: the cells of each joined by ",", rows by ";".</summary>
    Public Shared Function Rows(ByVal Sql As String) As String
        Dim Result = GetDataSet(New WovenServ.WovenService().ExecuteQuery(Sql).OuterXml, "")
        If Result Is Nothing OrElse Result.Tables.Count = 0 Then Return ""
        Return String.Join(";", Result.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

End Class
End Namespace
