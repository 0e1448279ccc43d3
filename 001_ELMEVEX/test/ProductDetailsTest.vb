' The product job: Masters > Product Detail opens FormProductDetails, which saves through ProductDetailsSave into
' ELMEVEX_Product_Details_MST and finds the product again through clsGblSearch.ELMEVEX_ProductDetailsHelp (frmHelp).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProductDetailsTest

    ''' <summary>
    ''' Finds the first control of that name at any depth in the form.
    ''' </summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        Return Form.Controls.Find(Name, True).First()
    End Function

    ''' <summary>Types the text into the box and presses F2 there, as the user calls its help.</summary>
    Private Shared Sub F2(ByVal Form As Form, ByVal Name As String, ByVal Text As String)
        Box(Form, Name).Text = Text
        ' The box is looked up again inside the lambda, since Answering runs it later.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box(Form, Name), {New KeyEventArgs(Keys.F2)}))
    End Sub

    Private Shared Function Opened() As FormProductDetails
        frmLogin.FMain.MenuItemProductDetail.PerformClick()
        Return frmLogin.FMain.MdiChildren.OfType(Of FormProductDetails).Single()
    End Function

    ''' <summary>Enters a product: description, item code, category (by its help), unit and sales rate.</summary>
    Private Shared Sub Fill(ByVal Form As Form, ByVal Name As String, ByVal Uom As String)
        Box(Form, "TextboxDescription").Text = Name
        ' The code comes from the name's hash. The upper-case copy at the duplicate step usually
        ' gets a different code, so it is the description that makes it a duplicate.
        Box(Form, "txtItemCode").Text = "IC" & Name.GetHashCode()
        F2(Form, "TextBoxCategory", Name & " Category")
        ' Rows gives the unit's id as text, so it is converted to Long before being used as
        ' SelectedValue.
        CType(Box(Form, "ComboBoxUOM"), ComboBox).SelectedValue = CLng(Uom)
        Box(Form, "TextBoxSalesRate").Text = "120.50"
    End Sub

    ''' <summary>A small PNG made for the test (Width by 4), in the temporary folder: its path.</summary>
    Friend Shared Function Picture(ByVal Name As String, Optional ByVal Width As Integer = 6) As String
        ' Spaces are removed so the file name is the product name followed by .png.
        Dim Png = IO.Path.Combine(IO.Path.GetTempPath(), Name.Replace(" ", "") & ".png")
        Using Bmp As New Drawing.Bitmap(Width, 4)
            ' The pixel at (2,1) needs a width of at least 3.
            Bmp.SetPixel(2, 1, Drawing.Color.Red)
            Bmp.Save(Png, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return Png
    End Function

    ''' <summary>Presses the button (or clicks the link) while the file dialog it opens is answered with Path.</summary>
    Friend Shared Sub Loading(ByVal Path As String, ByVal Act As Action)
        GSTR1ReportTest.SavingAs(Path, Sub() Answering(Act))
        Assert.That(Messages, [Is].Empty, "loaded without a message")
    End Sub

    <Test>
    Public Sub ProductNewFindDuplicateEditDelete()
        ClientSession.InMessageLoop(AddressOf ProductJob)
    End Sub

    Private Shared Sub ProductJob()
        LogIn()
        Dim Name = "Product " & Now.Ticks
        ' The category's HSN code 8544 is later expected in the product's PHSNCode.
        Dim Cat = Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Description,CHSNCode,Active) select coalesce(max(Category_Id),0)+1,'" & Name & " Category','8544','Y' from ELMEVEX_PRODUCT_CATEGORY_MST returning Category_Id")
        Dim Uom = Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description,Active) select coalesce(max(UOM_Id),0)+1,'U" & Now.Ticks Mod 100000 & "','Y' from ELMEVEX_UOM_MST returning UOM_Id")
        Dim Stored = Function() Rows("select Product_Details_Id,Category_Id,UOM_Id,PHSNCode,Sales_Rate from ELMEVEX_Product_Details_MST where Product_Details_Description like '" & Name & "%'")

        Dim Form = Opened()
        ClickToolbar(Form, "Add")
        ' Saving a blank product must be refused before any other check runs.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Description;"), "an empty description refused")
        Fill(Form, Name, Uom)
        Dim Png = Picture(Name)
        Loading(Png, AddressOf CType(Box(Form, "ButtonLoadImage"), Button).PerformClick)
        Assert.That(Box(Form, "LabelFileName").Text, [Is].EqualTo(IO.Path.GetFileName(Png)))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored()
        Assert.That(Row, Does.Match("^\d+," & Cat & "," & Uom & ",8544,120\.50*$"), "stored with the category's HSN code")
        Dim Id = Row.Split(","c)(0)
        Dim Photo = Function() Rows("select Photo from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Id)
        ' Rows gives the Photo column as Base64, so it is compared with the file's bytes encoded
        ' the same way.
        Assert.That(Photo(), [Is].EqualTo(Convert.ToBase64String(IO.File.ReadAllBytes(Png))), "the picture file's bytes stored")

        ClickToolbar(Form, "Add")
        ' The name differs only in case, and it must still be refused as the same product.
        Fill(Form, Name.ToUpper(), Uom)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Product Already Exists;"))
        ' The refused save must leave the stored row exactly as it was.
        Assert.That(Stored(), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        Form = Opened()
        F2(Form, "TextboxDescription", Name)
        ' The description box's Tag holds the product id once the help has loaded the product.
        Assert.That(Box(Form, "TextboxDescription").Tag & "," & Box(Form, "TextBoxCategory").Text & "," & Box(Form, "TextBoxSalesRate").Text,
                    [Is].EqualTo(Id & "," & Name & " Category,120.50"), "found again by the help")
        Assert.That(CType(Box(Form, "PictureBoxlogo"), PictureBox).Image, [Is].Not.Null, "its picture shown again")
        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Printed = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Cast(Of DataRow).Select(Function(r) r("Product_Details_Id") & "," & r("Category_Description") & "," & Val(r("Sales_Rate")))
        Assert.That(String.Join(";", Printed), [Is].EqualTo(Id & "," & Name & " Category,120.5"), "the loaded product printed")
        Viewer.Dispose()
        ClickToolbar(Form, "Edit")
        Box(Form, "TextboxDescription").Text = Name & " Edited"
        Box(Form, "TextBoxSalesRate").Text = "99"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The id, category, unit and HSN code must stay the same, with the rate now 99 and any
        ' decimals.
        Assert.That(Stored(), Does.Match("^" & Id & "," & Cat & "," & Uom & ",8544,99(\.0*)?$"))
        Assert.That(Photo(), [Is].EqualTo(Convert.ToBase64String(IO.File.ReadAllBytes(Png))), "the picture kept by the edit")
        ' The edited product is found again before each Edit, so every step starts from what is
        ' stored.
        F2(Form, "TextboxDescription", Name & " Edited")
        ClickToolbar(Form, "Edit")
        Answering(AddressOf CType(Box(Form, "ButtonClearImage"), Button).PerformClick)
        Dim NotFound = CType(Box(Form, "LinkLabelNotFound"), LinkLabel)
        Assert.That(CType(Box(Form, "PictureBoxlogo"), PictureBox).Image Is Nothing And NotFound.Visible, [Is].True, "Clear Image empties the picture and offers the link")
        ClickToolbar(Form, "Save")
        ' Photo must now be empty, so the concatenation equals the message alone.
        Assert.That(Messages & Photo(), [Is].EqualTo("Record Saved;"), "the picture cleared in the store")
        F2(Form, "TextboxDescription", Name & " Edited")
        ClickToolbar(Form, "Edit")
        ' OnLinkClicked is protected, so reflection raises it with the link's first Link, as a
        ' click on it would.
        Loading(Png, Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(NotFound, {New LinkLabelLinkClickedEventArgs(NotFound.Links(0))}))
        ClickToolbar(Form, "Save")
        Assert.That(Photo(), [Is].EqualTo(Convert.ToBase64String(IO.File.ReadAllBytes(Png))), "loaded again through the Image not found link")

        F2(Form, "TextboxDescription", Name & " Edited")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete, no product with this name prefix is left.
        Assert.That(Stored(), [Is].Empty)
        Rows("delete from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Id=" & Cat)
        Rows("delete from ELMEVEX_UOM_MST where UOM_Id=" & Uom)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
