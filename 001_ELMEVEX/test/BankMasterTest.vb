' The Bank job: the Bank item (shortcut MenuItemBank) opens FormBankMaster through FrmDisplayShortcuts.DisplayData;
' New, Save, Search, a duplicate name, Edit and Delete go through BankSave and ELMEVEX_BANK_MST.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class BankMasterTest

    ''' <summary>Clicks the toolbar button with this Tag; returns the texts of the message boxes it showed,
    ''' answering Yes where a box asks.</summary>
    Private Shared Function Click(ByVal Bank As FormBankMaster, ByVal Tag As String) As String
        ' Shown collects the text of every message box that appears while the toolbar click is
        ' being handled.
        Dim Shown As String = ""
        ' The toolbar handler blocks while a message box is open, so this 50 ms timer runs inside
        ' that box's message loop to read and answer it.
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                        ' The box's text is read from its non-public msgbox_text
                                        ' field, trimmed and ended with ";". Two boxes give
                                        ' "A;B;".
                                        Shown &= Trim(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) & ";"
                                        Dim Yes = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                        ' A box with a Yes button is answered Yes, as for a delete
                                        ' confirmation; any other box is closed.
                                        If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Closer.Start()
        Dim Button = Bank.tbrGeneral.Buttons.Cast(Of ToolBarButton)().First(Function(b) CStr(b.Tag) = Tag)
        ' Invoking OnButtonClick raises the toolbar's ButtonClick event with this button, as a
        ' real click would.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bank.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)})
        ' Stopping the timer keeps it from answering boxes raised by later steps.
        Closer.Stop()
        Return Shown
    End Function

    ''' <summary>A text box of the form (private in the designer), found by its Name.</summary>
    Private Shared Function Box(ByVal Bank As FormBankMaster, ByVal Name As String) As TextBox
        ' Single throws if the name matches no text box or more than one.
        Return CType(Bank.Controls.Find(Name, True).Single(), TextBox)
    End Function

    <Test>
    Public Sub SaveFindDuplicateEditDelete()
        ClientSession.InMessageLoop(AddressOf BankJob)
    End Sub

    Private Shared Sub BankJob()
        ' The user, company and branch globals are set directly instead of going through the login
        ' screen.
        gblUserId = 1 : gblCompId = 1 : gblCompDet.CompanyId = 1 : gblBranchId = 1
        Dim Shortcuts As New FrmDisplayShortcuts
        Shortcuts.DisplayData("MenuItemBank")
        Dim Bank = Application.OpenForms.OfType(Of FormBankMaster)().Single()
        ' The tick count keeps the name unique across runs.
        Dim Name = "Test Bank " & DateTime.Now.Ticks

        Click(Bank, "Add")
        ' Saving with an empty name must be refused.
        Assert.That(Click(Bank, "Save"), Does.Contain("Please Enter the Bank Name"))
        Box(Bank, "TextboxBankName").Text = Name
        Box(Bank, "TextBoxCity").Text = "Chennai"
        Box(Bank, "TextBoxOpenningBalance").Text = "1234.5"
        Box(Bank, "TextBoxEmailId").Text = "bank@example.com"
        Assert.That(Click(Bank, "Save"), Does.Contain("Record Saved"))

        Box(Bank, "TextboxBankName").Text = Name
        Click(Bank, "Help")
        ' Help puts the found bank's id in the name box's Tag. Val of an empty Tag is 0, so an id
        ' greater than 0 means the bank was found.
        Dim Id = Val(Box(Bank, "TextboxBankName").Tag)
        Assert.That(Id, [Is].GreaterThan(0), "Search finds the saved bank")
        Assert.That(Val(Box(Bank, "TextboxBankCode").Text), [Is].GreaterThan(0), "the server gave a bank code")
        ' Val makes the balance compare as a number whatever formatting the box shows: "1234.50"
        ' and "1234.5" both give 1234.5.
        Assert.That(Box(Bank, "TextBoxCity").Text & "|" & Val(Box(Bank, "TextBoxOpenningBalance").Text) & "|" & Box(Bank, "TextBoxEmailId").Text,
                    [Is].EqualTo("Chennai|1234.5|bank@example.com"))

        Click(Bank, "Add")
        ' The upper-cased name must still count as a duplicate, so the name check ignores case.
        Box(Bank, "TextboxBankName").Text = UCase(Name)
        Assert.That(Click(Bank, "Save"), Does.Contain("Same  Name Already Exists"))
        ' Mode leaves the refused add before the next search.
        Click(Bank, "Mode")

        Box(Bank, "TextboxBankName").Text = Name
        ' The bank is found again so that Edit works on the loaded record.
        Click(Bank, "Help")
        Click(Bank, "Edit")
        Box(Bank, "TextboxBankName").Text = Name & " B"
        Box(Bank, "TextBoxCity").Text = "Madurai"
        Assert.That(Click(Bank, "Save"), Does.Contain("Record Saved"))
        Box(Bank, "TextboxBankName").Text = Name & " B"
        Click(Bank, "Help")
        ' The renamed bank must keep the id it had before the edit.
        Assert.That(Val(Box(Bank, "TextboxBankName").Tag), [Is].EqualTo(Id), "the edit kept the bank's id")
        Assert.That(Box(Bank, "TextBoxCity").Text, [Is].EqualTo("Madurai"))

        Assert.That(Click(Bank, "Delete"), Does.Contain("Record Deleted"))
        Box(Bank, "TextboxBankName").Text = Name & " B"
        ' After the delete, searching for the renamed bank must report no records.
        Assert.That(Click(Bank, "Help"), Does.Contain("Records Not Found"))
        Bank.Dispose()
    End Sub

    <Test>
    Public Sub EditAfterRetypingTheNameKeepsTheBank()
        ClientSession.InMessageLoop(AddressOf RetypeJob)
    End Sub

    Private Shared Sub RetypeJob()
        gblUserId = 1 : gblCompId = 1 : gblCompDet.CompanyId = 1 : gblBranchId = 1
        Dim Shortcuts As New FrmDisplayShortcuts
        Shortcuts.DisplayData("MenuItemBank")
        Dim Bank = Application.OpenForms.OfType(Of FormBankMaster)().Single()
        Dim Name = "Retyped Bank " & DateTime.Now.Ticks
        Dim NameBox = Box(Bank, "TextboxBankName")
        Click(Bank, "Add")
        NameBox.Text = Name
        Assert.That(Click(Bank, "Save"), Does.Contain("Record Saved"))
        NameBox.Text = Name
        Click(Bank, "Help")
        Dim Id = Val(NameBox.Tag)

        Click(Bank, "Edit")
        ' The name is cleared and a Backspace key-up is raised, as when a user erases the name; it
        ' is then retyped.
        NameBox.Text = ""
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(NameBox, {New KeyEventArgs(Keys.Back)})
        NameBox.Text = Name
        Box(Bank, "TextBoxCity").Text = "Salem"
        ' The save after retyping must still update the loaded bank rather than add a new one.
        Assert.That(Click(Bank, "Save"), Does.Contain("Record Saved"))
        NameBox.Text = Name
        Click(Bank, "Help")
        ' The id and city are joined for one comparison, for example "42|Salem".
        Assert.That(Val(NameBox.Tag) & "|" & Box(Bank, "TextBoxCity").Text, [Is].EqualTo(Id & "|Salem"), "the edit updated the loaded bank")
        Bank.Dispose()
    End Sub

End Class
End Namespace
