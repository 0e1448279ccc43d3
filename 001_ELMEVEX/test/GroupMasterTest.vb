' The accounts group job: Masters > Accounts Group opens FormGroupMaster, which saves through AccGroupSave into
' ELMEVEX_ACCGROUP_MST and finds its records again through ELMEVEX_AccGroupHelp (frmHelp, view V_AccGrpMst).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GroupMasterTest

    Private Shared Messages As String

    ''' <summary>Runs Act while a timer answers the message boxes it shows: their text is kept, Yes is pressed where offered.</summary>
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

    ''' <summary>The stored rows of this group: "id,active" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Group_Id,Active from ELMEVEX_ACCGROUP_MST where GroupName='" & Name & "'").OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    <Test>
    Public Sub GroupNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf GroupJob)
    End Sub

    Private Shared Sub GroupJob()
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        Answering(Sub() Login.BtnLogin.PerformClick())
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

        frmLogin.FMain.MenuItemGroup.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGroupMaster).Single()
        Dim Name = "Group " & Now.Ticks, Group = CType(Form.Controls.Find("TextBoxGroup", True).First(), TextBox)

        Click(Form, "Add")
        Group.Text = Name
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        Assert.That(Row, Does.Match("^\d+,Y$"), "one active row, with an id given by the server")

        Click(Form, "Add")
        Group.Text = Name.ToUpper()
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Group Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        Click(Form, "Mode")

        Form.Dispose()
        frmLogin.FMain.MenuItemGroup.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormGroupMaster).Single()
        Group = CType(Form.Controls.Find("TextBoxGroup", True).First(), TextBox)
        Group.Text = Name
        Click(Form, "Help")
        Assert.That(Group.Tag & ",Y", [Is].EqualTo(Row), "found again by the help")
        Click(Form, "Edit")
        Group.Text = Name & " Edited"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(Name & " Edited"), [Is].EqualTo(Row))

        Group.Text = Name & " Edited"
        Click(Form, "Help")
        Click(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name & " Edited"), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
