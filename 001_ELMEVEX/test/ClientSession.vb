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
    End Sub

    ''' <summary>Runs Body inside a message loop and rethrows what it threw.</summary>
    Public Shared Sub InMessageLoop(ByVal Body As Action)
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

End Class
End Namespace
