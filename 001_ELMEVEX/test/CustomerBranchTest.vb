' The customer branch job: Masters > Customer Branch opens FormBranchMaster, which saves a ledger's branch through
' BranchSave into ELMEVEX_BRANCH_MST and finds it again through ELMEVEX_BranchHelp (the help the sales screens use).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Single-threaded apartment for the WinForms screens this test drives.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CustomerBranchTest

    <Test>
    Public Sub BranchNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf BranchJob)
    End Sub

    Private Shared Sub BranchJob()
        LogIn()
        ' The tick count makes both names unique, so Stored finds only this run's branch.
        Dim Customer = "Ledger " & Now.Ticks, Name = "Branch " & Now.Ticks
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger(Customer, "")
        ' The returned id text is put into the failure message, so an error text returned in place
        ' of an id shows up.
        Assert.That(Val(CustomerId), [Is].GreaterThan(0), "a ledger stored as the customer master stores it: " & CustomerId)
        ' Stored reads the branch row by its name; after the delete it is expected to be empty.
        Dim Stored As Func(Of String) = Function() Rows("select Branch_Id,Customer_Id,Branch_Code,Address1,City,StateCode,Distance from ELMEVEX_BRANCH_MST where Branch_Name='" & Name & "'")

        frmLogin.FMain.MenuItemCustomerBranch.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormBranchMaster).Single()
        ' Controls.Find searches nested containers, so boxes inside panels are found by name.
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        ' F2 raises the box's protected OnKeyDown with F2 through reflection, as a key press
        ' would, opening that box's help under Answering.
        Dim F2 As Action(Of String) = Sub(n) Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box(n), {New KeyEventArgs(Keys.F2)}))

        ClickToolbar(Form, "Add")
        Box("TextBoxBranchName").Text = Name
        ClickToolbar(Form, "Save")
        ' Save without a ledger is refused before anything is stored.
        Assert.That(Messages, [Is].EqualTo("Please Select Ledger;"), "a branch needs its ledger")
        Box("TextBoxCustomer").Text = Customer
        F2("TextBoxCustomer")
        Assert.That(Messages, [Is].Empty)
        ' The picked ledger's id is kept in the box's Tag.
        Assert.That(Box("TextBoxCustomer").Tag, [Is].EqualTo(Val(CustomerId)), "the ledger picked by its help")
        Box("TextBoxBranchCode").Text = "7" : Box("TextBoxAddress1").Text = "12 Harbour Road" : Box("TextBoxCity").Text = "Chennai"
        Box("TextBoxStateCode").Text = "33" : Box("TextBoxDistance").Text = "42.5"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' The trailing \d* allows the stored distance's extra decimal zeros, such as 42.5000.
        Assert.That(Row, Does.Match("^\d+," & CustomerId & ",7,12 Harbour Road,Chennai,33,42.5\d*$"), "one row, with an id given by the server")

        ClickToolbar(Form, "Add")
        Box("TextBoxCustomer").Text = Customer
        F2("TextBoxCustomer")
        ' The upper-case name must still be taken as a duplicate, so the name check ignores case.
        Box("TextBoxBranchName").Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Branch Already Exists;"))
        ' The refused save leaves the first row exactly as it was.
        Assert.That(Stored(), [Is].EqualTo(Row))
        ' Mode leaves the add state before the screen is closed.
        ClickToolbar(Form, "Mode")

        ' The screen is reopened so the search starts from a fresh, empty form.
        Form.Dispose()
        frmLogin.FMain.MenuItemCustomerBranch.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormBranchMaster).Single()
        Box("TextBoxBranchName").Text = Name
        ClickToolbar(Form, "Help")
        ' Row.Split(0) is the Branch_Id, which the help puts into the name box's Tag.
        Assert.That(String.Join(",", Box("TextBoxBranchName").Tag, Box("TextBoxCustomer").Text, Box("TextBoxBranchCode").Text, Box("TextBoxAddress1").Text, Box("TextBoxDistance").Text),
                    [Is].EqualTo(Row.Split(","c)(0) & "," & Customer & ",7,12 Harbour Road,42.5"), "found again by the help")
        ClickToolbar(Form, "Edit")
        Box("TextBoxCity").Text = "Madurai"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Only the city changes; the id and the other columns stay as saved.
        Assert.That(Stored(), [Is].EqualTo(Row.Replace("Chennai", "Madurai")))

        ' The branch is searched again so the Delete acts on the loaded record.
        Box("TextBoxBranchName").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        ' The ledger is removed only after its branch has been deleted.
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & CustomerId)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
