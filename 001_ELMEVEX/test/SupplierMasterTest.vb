' The supplier job: log in, open Supplier (the Master button's Vendor item) to add a supplier, refuse the same
' name again, reopen it from the shortcut MenuItemSupplier, find it with the search, edit and delete it,
' through FormSupplierMaster, SupplierSave (ELMEVEX_SUPPLIER_MST) and the web-service stand-in.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the supplier master screen through one full cycle: add a supplier, refuse its name again,
''' search for it, edit it and delete it. It runs inside the client session's message loop. The
''' screen is opened from the Vendor menu item and later reopened through the shortcuts screen. Each
''' outcome is checked two ways: against the dialog texts collected in Messages, and against the
''' rows read straight from ELMEVEX_SUPPLIER_MST by Stored. The steps must run in this order,
''' because each one starts from the supplier the previous step left.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SupplierMasterTest

    ''' <summary>
    ''' Controls.Find with True searches the whole control tree, so a box inside a panel is found.
    ''' First throws if no control has that name, and the cast fails if the control is not a
    ''' TextBox.
    ''' </summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this supplier name: "id,code,city,active,company" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' The query goes through the service, and its XML result is read into a DataSet.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Supplier_Id,Supplier_Code,City,Active,Company_Id from ELMEVEX_SUPPLIER_MST where Supplier_Name='" & Name & "'").OuterXml, "")
        ' An empty result gives "", which the check after the delete relies on.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)))
    End Function

    <Test>
    Public Sub SupplierNewRefusedFoundEditedDeleted()
        ClientSession.InMessageLoop(AddressOf SupplierJob)
    End Sub

    Private Shared Sub SupplierJob()
        LogIn()

        frmLogin.FMain.VendorToolStripMenuItem.PerformClick()
        Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of FormSupplierMaster).Single()
        ' The ticks make the name unique, so Stored sees only this run's supplier.
        Dim Name = "Supplier " & Now.Ticks
        ClickToolbar(Form, "Add")
        Box(Form, "TextboxName").Text = Name
        Box(Form, "TextBoxContactPerson").Text = "Ravi"
        Box(Form, "TextBoxCity").Text = "Chennai"
        Box(Form, "TextBoxEmailId").Text = "ravi@example.com"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        ' The anchors ^ and $ make a second stored row fail the match, because rows are joined by
        ' ";".
        Assert.That(Row, Does.Match("^\d+,[1-9]\d*,Chennai,Y," & gblCompId & "$"), "one row, with an id and a code given by the server")
        ' Keeps "id,code", for example "12,7", to compare with the code box's Tag and Text after
        ' the search.
        Dim IdCode = String.Join(",", Row.Split(","c).Take(2))

        ClickToolbar(Form, "Add")
        ' The same name in upper case is still refused, so the test expects the duplicate check to
        ' ignore case.
        Box(Form, "TextboxName").Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Name Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ' Mode during the refused add brings up the cancel prompt and drops the pending record.
        ClickToolbar(Form, "Mode")
        Assert.That(Messages, [Is].EqualTo(Global_StrCancelMessage & ";"))
        Form.Dispose()

        ' Opens the same screen by the menu item's name, through the first shortcuts child window.
        frmLogin.FMain.MdiChildren.OfType(Of FrmDisplayShortcuts).First().DisplayData("MenuItemSupplier")
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSupplierMaster).Single()
        Box(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        Assert.That(Box(Form, "TextBoxCode").Tag & "," & Box(Form, "TextBoxCode").Text & "," & Box(Form, "TextBoxCity").Text & "," & Box(Form, "TextBoxContactPerson").Text,
                    [Is].EqualTo(IdCode & ",Chennai,Ravi"), "found again by the search")
        ClickToolbar(Form, "Edit")
        Box(Form, "TextBoxCity").Text = "Madurai"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The edit keeps the id and code and changes only the city.
        Assert.That(Stored(Name), [Is].EqualTo(IdCode & ",Madurai,Y," & gblCompId))

        Box(Form, "TextboxName").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        ' The delete prompt is answered before the deletion is confirmed.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
