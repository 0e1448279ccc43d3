' The event job: Masters > Event Master opens FormSalesEventTitleMaster, which saves through EventSave into tblTrackMst
' and finds its records again through TrackMaster (frmHelp, by event code).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs in a single-threaded apartment, which Windows Forms controls need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesEventTitleTest

    <Test>
    Public Sub EventNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf EventJob)
    End Sub

    Private Shared Sub EventJob()
        LogIn()
        frmLogin.FMain.MenuItemFormSalesEventMaster.PerformClick()
        ' Single() fails the test unless the menu click opened exactly one event master window.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesEventTitleMaster).Single()
        ' Box searches nested controls as well and casts the first match to TextBox, so a missing
        ' or renamed box throws.
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        ' In VB, & binds looser than Mod, so the code is "E" plus the tick count modulo
        ' 1000000000: ticks ending 123456789 give E123456789. The name keeps the full tick count.
        Dim Code = "E" & Now.Ticks Mod 1000000000, Name = "Event " & Now.Ticks
        ' Stored re-queries on each call, so it shows the table as it is at that moment.
        Dim Stored As Func(Of String) = Function() Rows("select TrackId,TrackName from tblTrackMst where Track_Code='" & Code & "'")

        ClickToolbar(Form, "Add")
        Box("TextBoxEventCode").Text = Code
        Box("TextBoxEventName").Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' The anchored pattern holds only if the whole result is a single "id,name" text.
        Assert.That(Row, Does.Match("^\d+," & Name & "$"), "one row, with an id given by the server")

        ClickToolbar(Form, "Add")
        Box("TextBoxEventCode").Text = Code & "X"
        ' The second event has a new code but the first name in upper case, so the duplicate test
        ' expects names to match regardless of case.
        Box("TextBoxEventName").Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Event Already Exists;"), "the name of another event is refused")
        Box("TextBoxEventName").Text = ""
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Event Name ;"))
        ' The "X" code must have no row after either refused save.
        Assert.That(Rows("select count(*) from tblTrackMst where Track_Code='" & Code & "X'"), [Is].EqualTo("0"))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        ' The window is reopened so the record is found from a fresh form, not from what the save
        ' left on screen.
        frmLogin.FMain.MenuItemFormSalesEventMaster.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesEventTitleMaster).Single()
        Box("TextBoxEventCode").Text = Code
        ClickToolbar(Form, "Help")
        ' Help is expected to put the id in the code box's Tag and the name in the name box, so
        ' together they rebuild the stored row.
        Assert.That(Box("TextBoxEventCode").Tag & "," & Box("TextBoxEventName").Text, [Is].EqualTo(Row), "found again by the help")
        ClickToolbar(Form, "Edit")
        Box("TextBoxEventName").Text = Name & " Edited"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo(Row & " Edited"))

        Box("TextBoxEventCode").Text = Code
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete, the code must return no rows, so Stored gives empty text.
        Assert.That(Stored(), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
