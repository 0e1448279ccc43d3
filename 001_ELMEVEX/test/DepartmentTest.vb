' The department and designation jobs: Masters > Department (Designation) opens FormDepartmentMaster
' (FormDesignationMaster), which saves through DepartmentSave (DesignationSave) into ELMEVEX_Department_MST
' (ELMEVEX_Designation_MST) and finds its records again through its help (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DepartmentTest

    ''' <summary>
    ''' First takes the first control of the name anywhere in the form's tree and throws if there is
    ''' none.
    ''' </summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this name in ELMEVEX_<Word>_MST: "id,code" each.</summary>
    Private Shared Function Stored(ByVal Word As String, ByVal Name As String) As String
        ' The query is built from Word. For "Department" it reads Department_Id and
        ' Department_Code from ELMEVEX_Department_MST where Department_Description equals the
        ' name.
        Dim Xml = New WovenServ.WovenService().ExecuteQuery("select " & Word & "_Id," & Word & "_Code from ELMEVEX_" & Word & "_MST where " & Word & "_Description='" & Name & "'").OuterXml
        Dim Ds = GetDataSet(Xml, "")
        ' With no data set or no table, the answer is an empty string, which the [Is].Empty checks
        ' rely on.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    <Test>
    Public Sub DepartmentNewFindEditDuplicateDelete()
        ' The menu item is chosen through a function of the main form, because that form exists
        ' only once MasterJob has logged in.
        ClientSession.InMessageLoop(Sub() MasterJob(Function(Main) Main.MenuItemDepartment, GetType(FormDepartmentMaster), "Department"))
    End Sub

    <Test>
    Public Sub DesignationNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(Sub() MasterJob(Function(Main) Main.MenuItemDesignation, GetType(FormDesignationMaster), "Designation"))
    End Sub

    ''' <summary>Logs in, opens the screen from its menu item and runs New, a refused duplicate, Search, Edit and Delete.</summary>
    Private Shared Sub MasterJob(ByVal MenuItem As Func(Of MdiMain, MenuItem), ByVal Screen As Type, ByVal Word As String)
        LogIn()

        MenuItem(frmLogin.FMain).PerformClick()
        ' The screen is found among all open forms by its exact type. Single fails if it is not
        ' open, or open twice.
        Dim Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
        Dim Name = Word & " " & Now.Ticks, Description = Box(Form, "TextBoxDescription"), Code = Box(Form, "TextboxCode")

        ClickToolbar(Form, "Add")
        Description.Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Word, Name)
        ' The pattern allows exactly one "id,code" pair, so a second stored row (joined by ";")
        ' would fail it.
        Assert.That(Row, Does.Match("^\d+,\d+$"), "one row, with an id and a code given by the server")

        ClickToolbar(Form, "Add")
        ' The upper-cased name must still count as the same record, so the duplicate check ignores
        ' case.
        Description.Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same " & Word & " Already Exists;"))
        ' The refused save left the stored rows exactly as before.
        Assert.That(Stored(Word, Name), [Is].EqualTo(Row))
        ' Mode drops the refused entry, with only the cancel message shown.
        ClickToolbar(Form, "Mode")
        Assert.That(Messages, [Is].EqualTo(Global_StrCancelMessage & ";"))

        ' The screen is reopened so the search starts from a fresh form.
        Form.Dispose()
        MenuItem(frmLogin.FMain).PerformClick()
        Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType() Is Screen)
        Description = Box(Form, "TextBoxDescription") : Code = Box(Form, "TextboxCode")
        Description.Text = Name
        ClickToolbar(Form, "Help")
        ' The description's Tag carries the id. Joined with the code, it forms the same "id,code"
        ' string as Stored.
        Assert.That(Description.Tag & "," & Code.Text, [Is].EqualTo(Row), "found again by the help")
        ClickToolbar(Form, "Edit")
        Description.Text = Name & " Edited"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(Word, Name & " Edited"), [Is].EqualTo(Row))
        ' No row keeps the old name, so the edit changed the found row in place instead of adding
        ' one.
        Assert.That(Stored(Word, Name), [Is].Empty)

        Description.Text = Name & " Edited"
        ' The record is found again under its edited name before Delete, so the delete acts on it.
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Word, Name & " Edited"), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
