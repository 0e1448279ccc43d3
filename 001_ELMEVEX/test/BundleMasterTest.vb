' The bundle job: Masters > Bundle Master opens FormBundleMst, which saves a bundle and its products through
' BundleMstSave into Tbl_Bundle_Hdr / Tbl_Bundle_Dtl, finds it again through clsGblSearch.ELMEVEX_BundleHelp
' (frmHelp) and deletes it through BundleMstDelete.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class BundleMasterTest

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        ' Find searches child controls too, and First takes the first match; the cast fails if
        ' that control is not a TextBox.
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>Types the text into the box and presses F2 there.</summary>
    Private Shared Sub F2(ByVal Form As Form, ByVal Name As String, ByVal Text As String)
        Box(Form, Name).Text = Text
        ' Raising OnKeyDown with F2 through reflection triggers the form's pick handler for that
        ' box; Answering deals with any box the pick shows.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box(Form, Name), {New KeyEventArgs(Keys.F2)}))
        Assert.That(Messages, [Is].Empty, "no message while picking")
    End Sub

    Private Shared Function Opened() As FormBundleMst
        ' The form is looked up in Application.OpenForms after the menu click; Single throws
        ' unless exactly one is open.
        frmLogin.FMain.MnuBundleMst.PerformClick()
        Return Application.OpenForms.OfType(Of FormBundleMst).Single()
    End Function

    <Test>
    Public Sub BundleNewFindDuplicateEditDelete()
        ClientSession.InMessageLoop(AddressOf BundleJob)
    End Sub

    Private Shared Sub BundleJob()
        LogIn()
        ' A product to put in the bundle (the product screen is another job).
        Dim Name = "Bundle " & Now.Ticks
        ' The product is inserted directly with the max id plus one and a sales rate of 12.5.
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" & Name & " Product',12.5,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        ' Stored joins header and detail rows. The LIKE on Name also covers the upper-cased
        ' attempt, so a duplicate that was wrongly stored would show up here.
        Dim Stored = Function() Rows("select H.Bundle_Id,H.BundleName,H.Total_Amount,H.Discount_Amount,H.Net_Amount,H.Branch_Id,D.Product_Details_Id,D.Qty,D.Rate,D.Amount from Tbl_Bundle_Hdr as H inner join Tbl_Bundle_Dtl as D on D.Bundle_Id=H.Bundle_Id where H.BundleName like '" & Name & "%'")

        Dim Form = Opened()
        ClickToolbar(Form, "Add")
        Box(Form, "TextBoxBundleName").Text = Name
        F2(Form, "TextBoxProduct", Name & " Product")
        ' Picking the product with F2 must fill the rate box with the product's sales rate.
        Assert.That(Val(Box(Form, "TextBoxRate").Text), [Is].EqualTo(12.5), "the product brings its sales rate")
        Box(Form, "TextBoxQty").Text = "2"
        Answering(Sub() CType(Form.Controls.Find("ButtonAdd", True).First(), Button).PerformClick())
        Box(Form, "TextBoxDiscount").Text = "5"
        ' The total is 2 × 12.5 = 25.00 and the net is 25.00 − 5 = 20.00.
        Assert.That(Box(Form, "TextBoxTotal").Text & "," & Box(Form, "TextBoxNet").Text, [Is].EqualTo("25.00,20.00"))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        ' The numeric patterns allow any number of trailing zeros in the stored decimals.
        Assert.That(Row, Does.Match("^\d+," & Name & ",25\.0+,5\.0+,20\.0+," & gblBranchId & "," & Prod & ",2\.0+,12\.50+,25\.0+$"))
        ' The bundle id is the first field of the stored row.
        Dim Id = Row.Split(","c)(0)

        ClickToolbar(Form, "Add")
        Box(Form, "TextBoxBundleName").Text = Name.ToUpper()
        F2(Form, "TextBoxProduct", Name & " Product")
        Answering(Sub() CType(Form.Controls.Find("ButtonAdd", True).First(), Button).PerformClick())
        ClickToolbar(Form, "Save")
        ' A second bundle whose name differs only in case must be refused, and the stored rows
        ' must stay as they were.
        Assert.That(Messages, [Is].EqualTo("Same Bundle Name Already Exists;"), "a second bundle of the same name refused")
        Assert.That(Stored(), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        ' Reopening shows that Help reads the bundle back from the server.
        Form = Opened()
        Box(Form, "TextBoxBundleName").Text = Name
        ClickToolbar(Form, "Help")
        ' Messages comes first in the joined text, so the match also requires that no message was
        ' shown. The expected text is the id, the net of 20.00 and one product row.
        Assert.That(Messages & Box(Form, "TextBoxBundleNo").Tag & "," & Box(Form, "TextBoxNet").Text & "," & CType(Form.Controls.Find("DataGridViewProducts", True).First(), DataGridView).Rows.Count, [Is].EqualTo(Id & ",20.00,1"), "found again by the help, without an error")
        ClickToolbar(Form, "Edit")
        ' With the discount at 0, the net becomes 25.00.
        Box(Form, "TextBoxDiscount").Text = "0"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The pattern is anchored at the start, so the edit must keep the same id, and Stored must
        ' hold one row with the new amounts.
        Assert.That(Stored(), Does.Match("^" & Id & "," & Name & ",25\.0+,0\.0+,25\.0+,"), "edited, its product row replaced, not doubled")

        Box(Form, "TextBoxBundleName").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete, neither the header nor any detail row of the bundle may remain.
        Assert.That(Stored() & Rows("select Bundle_Id from Tbl_Bundle_Dtl where Bundle_Id=" & Id), [Is].Empty)
        ' The product inserted for this test is removed last.
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
