' The MOQ job: Masters > MOQ opens FormMOQ, which saves a product's minimum order quantity in the branch through
' MOQSave into ELMEVEX_MOQ_Header_MST and finds it again through clsGblSearch.ELMEVEX_MOQHelp (frmHelp).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Apartment(ApartmentState.STA) runs the fixture on a single-threaded apartment thread, which
''' Windows Forms controls need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MOQTest

    ''' <summary>
    ''' Controls.Find with True searches nested containers too. First throws if no control has that
    ''' name, and CType fails if the control is not a TextBox.
    ''' </summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>Types the product's name and presses F2: the product help picks the one product of that name.</summary>
    Private Shared Sub PickProduct(ByVal Form As Form, ByVal Name As String)
        Box(Form, "TextBoxProduct").Text = Name
        ' OnKeyDown is protected, so it is called by reflection to raise KeyDown with F2 on the
        ' product box, as a key press would.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box(Form, "TextBoxProduct"), {New KeyEventArgs(Keys.F2)}))
        ' Messages and the box's Tag are joined, and the result must be non-empty and free of ';'.
        ' A shown message such as "X;" fails the check, and so does an empty Tag with no message.
        Assert.That(Messages & Box(Form, "TextBoxProduct").Tag, [Is].Not.Empty.And.Not.Contains(";"), "one product found")
    End Sub

    ''' <summary>
    ''' Single needs exactly one FormMOQ among the open forms. A form left open from an earlier call
    ''' makes it throw, which is why the job disposes the form before reopening it.
    ''' </summary>
    Private Shared Function Opened() As FormMOQ
        frmLogin.FMain.MenuItemMOQ.PerformClick()
        Return Application.OpenForms.OfType(Of FormMOQ).Single()
    End Function

    <Test>
    Public Sub MOQNewFindDuplicateEditDelete()
        ClientSession.InMessageLoop(AddressOf MOQJob)
    End Sub

    Private Shared Sub MOQJob()
        LogIn()
        ' A category and a product of it to set the MOQ for (the product screen is another job).
        Dim Name = "MOQ Product " & Now.Ticks
        ' coalesce(max(Category_Id),0)+1 takes the next id, which is 1 on an empty table. The
        ' returned id is spliced into the later SQL, and Name (text plus ticks) is quoted inline.
        Dim Cat = Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Description,Active) select coalesce(max(Category_Id),0)+1,'" & Name & " Category','Y' from ELMEVEX_PRODUCT_CATEGORY_MST returning Category_Id")
        ' The product points at the new category, so picking it should fill the category box with
        ' "Name Category".
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,Category_Id,Active) select coalesce(max(Product_Details_Id),0)+1,'" & Name & "'," & Cat & ",'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' A lambda, so each call queries again. The fields come back comma-joined in select order
        ' (id, branch, category, MOQ), and the result is empty once the row is gone.
        Dim Stored = Function() Rows("select MOQ_Id,Branch_Id,Category,MOQ from ELMEVEX_MOQ_Header_MST where Product=" & Prod)

        Dim Form = Opened()
        ClickToolbar(Form, "Add")
        PickProduct(Form, Name)
        Assert.That(Box(Form, "TextBoxCategory").Text, [Is].EqualTo(Name & " Category"), "the product brings its category")
        Box(Form, "TextBoxMOQ").Text = "25"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' The id may be any number, but the branch must be the session's and the category the
        ' product's. A row of 17, 3, 42, 25 would match for branch 3 and category 42.
        Assert.That(Row, Does.Match("^\d+," & gblBranchId & "," & Cat & ",25$"))
        ' The first field is the MOQ_Id. It is kept to prove that the edit updates the same row
        ' rather than inserting one.
        Dim Id = Row.Split(","c)(0)

        ClickToolbar(Form, "Add")
        PickProduct(Form, Name)
        Box(Form, "TextBoxMOQ").Text = "30"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("MOQ Already Exists For This Product;"), "a second MOQ of the product refused")
        ' The refused second save must leave the stored row exactly as before: same id, MOQ still
        ' 25.
        Assert.That(Stored(), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        ' The disposed form is reopened fresh, so Help has to find the saved MOQ with no state
        ' left from the add.
        Form = Opened()
        PickProduct(Form, Name)
        ClickToolbar(Form, "Help")
        ' After Help, the MOQ box's Tag holds the MOQ_Id and its Text the quantity, and the
        ' category box is filled again.
        Assert.That(Box(Form, "TextBoxMOQ").Tag & "," & Box(Form, "TextBoxMOQ").Text & "," & Box(Form, "TextBoxCategory").Text, [Is].EqualTo(Id & ",25," & Name & " Category"), "found again by the help")
        ClickToolbar(Form, "Edit")
        Box(Form, "TextBoxMOQ").Text = "40"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Same id with MOQ 40: the edit updates the existing row.
        Assert.That(Stored(), [Is].EqualTo(Id & "," & gblBranchId & "," & Cat & ",40"))

        PickProduct(Form, Name)
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        ' The product is removed before the category it points at, the reverse of the order they
        ' were created in.
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)
        Rows("delete from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Id=" & Cat)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
