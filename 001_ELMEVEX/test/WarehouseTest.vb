' The warehouse job: Masters > Warehouse opens FormWarehouseMaster, which saves through WarehouseSave into
' ELMEVEX_COMPANY_WAREHOUSE and finds its records again through clsGblSearch.ELMEVEX_WarehouseHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class WarehouseTest

    Private Shared Messages As String

    ''' <summary>Runs Act while a timer answers the message boxes it shows: their text is kept, Yes is pressed
    ''' where offered. (A help search for a name that only one row holds returns that row without a list.)</summary>
    Private Shared Sub Answering(ByVal Act As Action)
        Messages = ""
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Dim Text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                            Messages &= If(Text Is Nothing, f.Text, CStr(Text.GetValue(f))) & ";"
                                            Dim Yes = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes")
                                            If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Act()
        Closer.Stop()
    End Sub

    ''' <summary>A click on the toolbar button with this Tag, as the ToolBar raises it.</summary>
    Private Shared Sub Click(ByVal Form As Form, ByVal Tag As String)
        Dim Bar = CType(Form.Controls.Find("tbrGeneral", True).First(), ToolBar)
        Dim Button = Bar.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bar, {New ToolBarButtonClickEventArgs(Button)}))
    End Sub

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this name: "id,contact person" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        Dim Xml = New WovenServ.WovenService().ExecuteQuery("select Warehouse_Id,Contact_Person from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='" & Name & "'").OuterXml
        Dim Ds = GetDataSet(Xml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    ''' <summary>Logs in, opens the screen from its menu item and runs New, a refused duplicate, Search, Edit and Delete.</summary>
    <Test>
    Public Sub WarehouseNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(
            Sub()
                Dim domDoc As New Xml.XmlDocument
                domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
                gblCompanyDS = cnvtToDs(domDoc)
                Dim Login As New frmLogin(cnvtToDs(domDoc))
                Login.Show()
                Login.txtUserCode.Text = "admin"
                Login.txtPassword.Text = "admin"
                Answering(Sub() Login.BtnLogin.PerformClick())
                Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

                frmLogin.FMain.MnuWarehouse.PerformClick()
                Dim Form = Application.OpenForms.OfType(Of FormWarehouseMaster).Single()
                Dim Name = "Warehouse " & Now.Ticks, WhName = Box(Form, "TextBoxWarehouseName"), Contact = Box(Form, "TextBoxContactPerson")

                Click(Form, "Add")
                WhName.Text = Name
                Contact.Text = "Ravi"
                Click(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                Dim Row = Stored(Name)
                Assert.That(Row, Does.Match("^\d+,Ravi$"), "one row, with an id given by the server")

                Click(Form, "Add")
                WhName.Text = Name.ToUpper()
                Click(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Same Warehouse Already Exists;"))
                Assert.That(Stored(Name), [Is].EqualTo(Row))
                Click(Form, "Mode")

                WhName.Text = Name
                Click(Form, "Help")
                Assert.That(WhName.Tag & "," & Contact.Text, [Is].EqualTo(Row), "found again by the help")
                Click(Form, "Edit")
                WhName.Text = Name & " Edited"
                Click(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                Assert.That(Stored(Name & " Edited"), [Is].EqualTo(Row))

                WhName.Text = Name & " Edited"
                Click(Form, "Help")
                Click(Form, "Delete")
                Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
                Assert.That(Stored(Name & " Edited"), [Is].Empty)
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
