' The brand job: Masters > Brand opens FormBrandMaster, which saves through BrandSave into ELMEVEX_Brand_MST
' and finds its records again through ELMEVEX_BrandHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class BrandMasterTest

    ''' <summary>The stored rows of this brand: "id,active" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' The query's XML result is read into a DataSet.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Brand_Id,Active from ELMEVEX_Brand_MST where Brand='" & Name & "'").OuterXml, "")
        ' With no table returned, the result is an empty string, the same as finding no rows.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        ' Rows are joined as "id,active" separated by ";", for example "17,Y".
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    <Test>
    Public Sub BrandNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf BrandJob)
    End Sub

    Private Shared Sub BrandJob()
        LogIn()

        frmLogin.FMain.MenuItemBrand.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormBrandMaster).Single()
        Dim Name = "Brand " & Now.Ticks, Brand = CType(Form.Controls.Find("TextBoxDescription", True).First(), TextBox)

        ClickToolbar(Form, "Add")
        Brand.Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        Assert.That(Row, Does.Match("^\d+,Y$"), "one active row, with an id given by the server")

        ClickToolbar(Form, "Add")
        ' The upper-cased name must still be refused as a duplicate, and the stored row must stay
        ' unchanged.
        Brand.Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Brand Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        ' The form is reopened so that Help loads the brand from the server. Brand is fetched
        ' again because the old text box was disposed with the old form.
        frmLogin.FMain.MenuItemBrand.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormBrandMaster).Single()
        Brand = CType(Form.Controls.Find("TextBoxDescription", True).First(), TextBox)
        Brand.Text = Name
        ClickToolbar(Form, "Help")
        ' Help leaves the brand's id in the text box's Tag.
        Assert.That(Brand.Tag & ",Y", [Is].EqualTo(Row), "found again by the help")
        ClickToolbar(Form, "Edit")
        Brand.Text = Name & " Edited"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The edited brand keeps the same id and the active flag Y.
        Assert.That(Stored(Name & " Edited"), [Is].EqualTo(Row))

        Brand.Text = Name & " Edited"
        ' The brand is found again before Delete so that the delete acts on the edited record.
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name & " Edited"), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
