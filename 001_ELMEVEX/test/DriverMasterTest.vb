' The Driver Master job: Masters > Driver Master opens FormDriverMaster (MdiMain's MenuItemDriverMaster click), which
' saves through DriverSave into ELMEVEX_Driver_Mst and finds its drivers again through ELMEVEX_DriverHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DriverMasterTest

    ''' <summary>Runs Act; returns the texts of the message boxes it showed, answering Yes where a box asks.</summary>
    Private Shared Function Answering(ByVal Act As Action) As String
        Dim Shown As String = ""
        ' A Windows Forms timer ticks on the UI thread. It keeps ticking while Act waits in a
        ' message box, because a modal form runs its own message loop.
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    ' ToArray takes a snapshot, because closing a box changes
                                    ' Application.OpenForms while it is being walked.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                        ' The box's text is read from its private msgbox_text
                                        ' field by reflection, trimmed, and ended with ";". Two
                                        ' boxes give "first;second;".
                                        Shown &= Trim(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) & ";"
                                        Dim Yes = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                        ' Yes is clicked where a box offers it, such as the delete
                                        ' confirmation. Any other box is closed.
                                        If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Closer.Start()
        Act()
        ' The timer stops once Act returns, so a box still open at that point is neither read nor
        ' answered.
        Closer.Stop()
        Return Shown
    End Function

    ''' <summary>Clicks the toolbar button with this Tag, as the ToolBar raises it.</summary>
    Private Shared Function Click(ByVal Driver As FormDriverMaster, ByVal Tag As String) As String
        ' The button is matched by its Tag. First throws when no button has that Tag.
        Dim Button = Driver.tbrGeneral.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = Tag)
        ' OnButtonClick is protected on ToolBar and is called by reflection to raise ButtonClick
        ' as a real click would. The texts of the boxes shown are returned.
        Return Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Driver.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)}))
    End Function

    Private Shared Function Box(ByVal Driver As FormDriverMaster, ByVal Name As String) As TextBox
        ' Single also fails if two controls in the form share the name.
        Return CType(Driver.Controls.Find(Name, True).Single(), TextBox)
    End Function

    ''' <summary>The stored rows of this driver name: "id,code,contact" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' One row per driver of this name, read as "id,code,contact". An empty string means
        ' nothing was found.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Driver_ID,Driver_code,Driver_Contact_Number from ELMEVEX_Driver_Mst where Driver_Name='" & Name & "'").OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1) & "," & r(2)))
    End Function

    <Test>
    Public Sub SaveFindDuplicateEditDelete()
        ClientSession.InMessageLoop(AddressOf DriverJob)
    End Sub

    Private Shared Sub DriverJob()
        Dim domDoc As New Xml.XmlDocument
        ' The login answer from the service is loaded into an XML document. It serves both as the
        ' company data set and as the data frmLogin is built with.
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin" : Login.txtPassword.Text = "admin"
        ' The login click runs inside Answering, so any box it shows is closed.
        Answering(Sub() Login.BtnLogin.PerformClick())
        ' FMain is set once the login succeeds, and the rest of the job works through it.
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

        frmLogin.FMain.MenuItemDriverMaster.PerformClick()
        Dim Driver = Application.OpenForms.OfType(Of FormDriverMaster)().Single()
        Dim Name = "Test Driver " & DateTime.Now.Ticks

        Click(Driver, "Add")
        ' With the screen empty, the driver name is checked first.
        Assert.That(Click(Driver, "Save"), Does.Contain("Please Enter the Driver Name"))
        Box(Driver, "TextboxDriverName").Text = Name
        ' Once a name is given, the contact number is checked next.
        Assert.That(Click(Driver, "Save"), Does.Contain("Please Enter the Contact Number"))
        Box(Driver, "TextBoxContactNumber").Text = "98400 12345"
        Assert.That(Click(Driver, "Save"), [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        ' One row, whose contact is stored exactly as typed, space included.
        Assert.That(Row, Does.Match("^\d+,\d+,98400 12345$"), "one row, id and code given by the server")

        Click(Driver, "Add")
        ' The upper-cased name with another contact must still be refused, so the name check
        ' ignores case and looks only at the name.
        Box(Driver, "TextboxDriverName").Text = UCase(Name)
        Box(Driver, "TextBoxContactNumber").Text = "1"
        Assert.That(Click(Driver, "Save"), [Is].EqualTo("Same Driver Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ' Mode abandons the refused entry before the form is reopened.
        Click(Driver, "Mode")

        Driver.Dispose()
        frmLogin.FMain.MenuItemDriverMaster.PerformClick()
        Driver = Application.OpenForms.OfType(Of FormDriverMaster)().Single()
        Box(Driver, "TextboxDriverName").Text = Name
        Click(Driver, "Help")
        ' The name box's Tag carries the id. Joined with code and contact, it must equal the row
        ' stored first.
        Assert.That(Box(Driver, "TextboxDriverName").Tag & "," & Box(Driver, "TextBoxDriverCode").Text & "," & Box(Driver, "TextBoxContactNumber").Text, [Is].EqualTo(Row), "found again by the help")

        Click(Driver, "Edit")
        Box(Driver, "TextBoxContactNumber").Text = "044 2222"
        Assert.That(Click(Driver, "Save"), [Is].EqualTo("Record Saved;"))
        ' Only the contact changed: the id and code in Row stay the same.
        Assert.That(Stored(Name), [Is].EqualTo(Row.Replace("98400 12345", "044 2222")), "the edit kept id and code")

        Box(Driver, "TextboxDriverName").Text = Name
        Click(Driver, "Help")
        ' Answering trims each box's text, so the expected confirmation text is trimmed as well.
        Assert.That(Click(Driver, "Delete"), [Is].EqualTo(Trim(Global_StrDeleteMessage) & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Driver.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
