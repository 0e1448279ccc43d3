' The accounts group job: Masters > Accounts Group opens FormGroupMaster, which saves through AccGroupSave into
' ELMEVEX_ACCGROUP_MST and finds its records again through ELMEVEX_AccGroupHelp (frmHelp, view V_AccGrpMst).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GroupMasterTest

    ''' <summary>The stored rows of this group: "id,active" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' Reads the table straight from the server rather than through the form, so the assertions
        ' check what was actually stored; the XML result is turned back into a DataSet.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Group_Id,Active from ELMEVEX_ACCGROUP_MST where GroupName='" & Name & "'").OuterXml, "")
        ' When the server returns no table the result is "", which is what the check after the
        ' delete expects.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        ' Rows are joined with ";", so a second stored row would give something like "17,Y;18,Y"
        ' and fail the single-row pattern checked after the first save.
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1)))
    End Function

    <Test>
    Public Sub GroupNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf GroupJob)
    End Sub

    Private Shared Sub GroupJob()
        LogIn()

        frmLogin.FMain.MenuItemGroup.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGroupMaster).Single()
        ' The ticks make the group name new on every run, so the first save cannot clash with a
        ' group left over from an earlier run.
        Dim Name = "Group " & Now.Ticks, Group = CType(Form.Controls.Find("TextBoxGroup", True).First(), TextBox)

        ClickToolbar(Form, "Add")
        Group.Text = Name
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        Assert.That(Row, Does.Match("^\d+,Y$"), "one active row, with an id given by the server")

        ClickToolbar(Form, "Add")
        ' Upper-casing the same name is refused as a duplicate, so the duplicate check ignores
        ' case, and the stored row stays as it was.
        Group.Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Group Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        ' A freshly opened form starts the search without any state left over from the add.
        frmLogin.FMain.MenuItemGroup.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormGroupMaster).Single()
        Group = CType(Form.Controls.Find("TextBoxGroup", True).First(), TextBox)
        Group.Text = Name
        ClickToolbar(Form, "Help")
        ' Help puts the found record's id in the text box Tag, so appending ",Y" rebuilds the
        ' "id,active" form that Stored returns.
        Assert.That(Group.Tag & ",Y", [Is].EqualTo(Row), "found again by the help")
        ClickToolbar(Form, "Edit")
        Group.Text = Name & " Edited"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The renamed row keeps its id and active flag, so the edit updates the record in place
        ' instead of inserting a new one.
        Assert.That(Stored(Name & " Edited"), [Is].EqualTo(Row))

        Group.Text = Name & " Edited"
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Stored returns "id,N" for a row that is only marked inactive, so an empty result means
        ' no row with this name is left at all.
        Assert.That(Stored(Name & " Edited"), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
