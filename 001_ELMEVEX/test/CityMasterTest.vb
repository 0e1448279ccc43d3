' The City Master job: Masters > City Master opens FormcityMaster through FrmDisplayShortcuts.DisplayData;
' New, Save, Search, a duplicate name, Edit and Delete go through CityMasterSave and ELMEVEX_CITY_MST.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the city screen end to end from its toolbar without logging in: it sets the session
''' globals by hand and opens the screen through the shortcut form. Each toolbar press goes through
''' Click, which raises the ToolBar's click directly while a timer collects and answers the message
''' boxes it shows, so the steps assert on box texts instead of waiting on them. The steps must run
''' in order on one open screen, because a search loads the record and its id into the name box's
''' Tag, and Edit and Delete act on the record the last search loaded.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CityMasterTest

    ''' <summary>Clicks the toolbar button with this Tag; returns the texts of the message boxes it showed,
    ''' answering Yes where a box asks.</summary>
    Private Shared Function Click(ByVal City As FormcityMaster, ByVal Tag As String) As String
        ' The timer's ticks still fire while a modal box runs its own message loop, so boxes are
        ' read and answered during the synchronous click; each text is trimmed and followed by
        ' ";".
        Dim Shown As String = ""
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                        Shown &= Trim(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) & ";"
                                        Dim Yes = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                        If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Closer.Start()
        Dim Button = City.tbrGeneral.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = Tag)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(City.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)})
        Closer.Stop()
        Return Shown
    End Function

    ''' <summary>The city name box (private in the designer), found by its Name.</summary>
    Private Shared Function Box(ByVal City As FormcityMaster) As TextBox
        Return CType(City.Controls.Find("TextboxDescription", True).Single(), TextBox)
    End Function

    <Test>
    Public Sub SaveFindDuplicateEditDelete()
        ClientSession.InMessageLoop(AddressOf CityJob)
    End Sub

    Private Shared Sub CityJob()
        gblUserId = 1 : gblCompId = 1 : gblCompDet.CompanyId = 1 : gblBranchId = 1
        Dim Shortcuts As New FrmDisplayShortcuts
        Shortcuts.DisplayData("MnuCity")
        Dim City = Application.OpenForms.OfType(Of FormcityMaster)().Single()
        ' Ticks make the name unique per run, so a row left by an earlier run never trips the
        ' duplicate check.
        Dim Name = "Test City " & DateTime.Now.Ticks

        Click(City, "Add")
        Assert.That(Click(City, "Save"), Does.Contain("Please Enter the City Name"))
        Box(City).Text = Name
        Assert.That(Click(City, "Save"), Does.Contain("Record Saved"))

        Box(City).Text = Name
        Click(City, "Help")
        Dim Id = Val(Box(City).Tag)
        Assert.That(Id, [Is].GreaterThan(0), "Search finds the saved city")
        Assert.That(Box(City).Text, [Is].EqualTo(Name))

        Click(City, "Add")
        ' The same name in capitals must be refused, so the duplicate check ignores case.
        Box(City).Text = UCase(Name)
        Assert.That(Click(City, "Save"), Does.Contain("Same Description Already Exists"))
        Click(City, "Mode")

        Box(City).Text = Name
        Click(City, "Help")
        Click(City, "Edit")
        Box(City).Text = Name & " B"
        Assert.That(Click(City, "Save"), Does.Contain("Record Saved"))
        Box(City).Text = Name & " B"
        Click(City, "Help")
        ' The same Tag before and after the rename shows that the save updated the row and did not
        ' add one.
        Assert.That(Val(Box(City).Tag), [Is].EqualTo(Id), "the edit kept the city's id")

        Assert.That(Click(City, "Delete"), Does.Contain("Record Deleted"))
        Box(City).Text = Name & " B"
        Assert.That(Click(City, "Help"), Does.Contain("Records Not Found"))
    End Sub

End Class
End Namespace
