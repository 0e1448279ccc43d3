' The department and designation jobs: Masters > Department (Designation) opens FormDepartmentMaster
' (FormDesignationMaster), which saves through DepartmentSave (DesignationSave) into ELMEVEX_Department_MST
' (ELMEVEX_Designation_MST) and finds its records again through its help (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DepartmentTest

    Private Shared Messages As String

    ''' <summary>Runs Act while a timer answers the message boxes it shows: their text is kept, Yes is pressed
    ''' where offered. (A help search for a name that only one row holds returns that row without a list.)</summary>
    Private Shared Sub Answering(ByVal Act As Action)
        Messages = ""
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim Text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                            Messages &= If(Text Is Nothing, f.Text, CStr(Text.GetValue(f))) & ";"
                                            Dim Yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                            If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Act()
        Closer.Stop()
    End Sub

    ''' <summary>A click on the toolbar button with this Tag, as the ToolBar raises it.</summary>
    Private Shared Sub Click(ByVal Form As Form, ByVal Tag As String)
        Dim Bar = CType(Form.Controls.Find("tbrGeneral", True).First(), ToolBar)
        Dim Button = Bar.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bar, {New ToolBarButtonClickEventArgs(Button)}))
    End Sub

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this name in ELMEVEX_<Word>_MST: "id,code" each.</summary>
    Private Shared Function Stored(ByVal Word As String, ByVal Name As String) As String
        Dim Xml = New WovenServ.WovenService().ExecuteQuery("select " & Word & "_Id," & Word & "_Code from ELMEVEX_" & Word & "_MST where " & Word & "_Description='" & Name & "'").OuterXml
        Dim Ds = GetDataSet(Xml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    <Test>
    Public Sub DepartmentNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(Sub() MasterJob(Function(Main) Main.MenuItemDepartment, GetType(FormDepartmentMaster), "Department"))
    End Sub

    <Test>
    Public Sub DesignationNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(Sub() MasterJob(Function(Main) Main.MenuItemDesignation, GetType(FormDesignationMaster), "Designation"))
    End Sub

    ''' <summary>Logs in, opens the screen from its menu item and runs New, a refused duplicate, Search, Edit and Delete.</summary>
    Private Shared Sub MasterJob(ByVal MenuItem As Func(Of MdiMain, MenuItem), ByVal Screen As Type, ByVal Word As String)
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        Answering(Sub() Login.BtnLogin.PerformClick())
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

        MenuItem(frmLogin.FMain).PerformClick()
        Dim Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
        Dim Name = Word & " " & Now.Ticks, Description = Box(Form, "TextBoxDescription"), Code = Box(Form, "TextboxCode")

        Click(Form, "Add")
        Description.Text = Name
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Word, Name)
        Assert.That(Row, Does.Match("^\d+,\d+$"), "one row, with an id and a code given by the server")

        Click(Form, "Add")
        Description.Text = Name.ToUpper()
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same " & Word & " Already Exists;"))
        Assert.That(Stored(Word, Name), [Is].EqualTo(Row))
        Click(Form, "Mode")
        Assert.That(Messages, [Is].EqualTo(Global_StrCancelMessage & ";"))

        Form.Dispose()
        MenuItem(frmLogin.FMain).PerformClick()
        Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
        Description = Box(Form, "TextBoxDescription") : Code = Box(Form, "TextboxCode")
        Description.Text = Name
        Click(Form, "Help")
        Assert.That(Description.Tag & "," & Code.Text, [Is].EqualTo(Row), "found again by the help")
        Click(Form, "Edit")
        Description.Text = Name & " Edited"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(Word, Name & " Edited"), [Is].EqualTo(Row))
        Assert.That(Stored(Word, Name), [Is].Empty)

        Description.Text = Name & " Edited"
        Click(Form, "Help")
        Click(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Word, Name & " Edited"), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
