' The warehouse job: Masters > Warehouse opens FormWarehouseMaster, which saves through WarehouseSave into
' ELMEVEX_COMPANY_WAREHOUSE and finds its records again through clsGblSearch.ELMEVEX_WarehouseHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class WarehouseTest

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        ' First throws when no control has the name, and CType throws when the control found is
        ' not a TextBox.
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this name: "id,contact person" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' The query runs through the web service rather than the form, so the check sees what the
        ' server stored; its XML goes through GetDataSet.
        Dim Xml = New WovenServ.WovenService().ExecuteQuery("select Warehouse_Id,Contact_Person from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='" & Name & "'").OuterXml
        Dim Ds = GetDataSet(Xml, "")
        ' No data set or no table yields "", which the check after the delete expects.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        ' Each row gives "id,contact" and rows are joined by ";", so the pattern ^\d+,Ravi$ at the
        ' first save only matches a single row.
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    ''' <summary>Logs in, opens the screen from its menu item and runs New, a refused duplicate, Search, Edit and Delete.</summary>
    <Test>
    Public Sub WarehouseNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()

                frmLogin.FMain.MnuWarehouse.PerformClick()
                Dim Form = Application.OpenForms.OfType(Of FormWarehouseMaster).Single()
                Dim Name = "Warehouse " & Now.Ticks, WhName = Box(Form, "TextBoxWarehouseName"), Contact = Box(Form, "TextBoxContactPerson")

                ClickToolbar(Form, "Add")
                WhName.Text = Name
                Contact.Text = "Ravi"
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                Dim Row = Stored(Name)
                Assert.That(Row, Does.Match("^\d+,Ravi$"), "one row, with an id given by the server")

                ClickToolbar(Form, "Add")
                ' The same name in capitals must be refused, so the duplicate check ignores case;
                ' the stored row stays as it was.
                WhName.Text = Name.ToUpper()
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Same Warehouse Already Exists;"))
                Assert.That(Stored(Name), [Is].EqualTo(Row))
                ClickToolbar(Form, "Mode")

                WhName.Text = Name
                ' The help finds the record by the typed name and loads it: the Tag gets its id
                ' and the contact box its person, which gives the same "id,Ravi" text as the
                ' stored row.
                ClickToolbar(Form, "Help")
                Assert.That(WhName.Tag & "," & Contact.Text, [Is].EqualTo(Row), "found again by the help")
                ClickToolbar(Form, "Edit")
                WhName.Text = Name & " Edited"
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                ' The edited name still maps to the same id and contact, so the edit updated the
                ' row instead of adding one.
                Assert.That(Stored(Name & " Edited"), [Is].EqualTo(Row))

                WhName.Text = Name & " Edited"
                ClickToolbar(Form, "Help")
                ClickToolbar(Form, "Delete")
                ' The delete asks for confirmation first (Global_StrDeleteMessage), then reports
                ' the deletion; the check after it confirms the row is gone.
                Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
                Assert.That(Stored(Name & " Edited"), [Is].Empty)
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
