' The transporter job: Masters > Transporter Master opens FormTransporterMaster, which saves through TransporterSave
' into ELMEVEX_Transporter_Mst and finds its records again through ELMEVEX_TransporterHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the transporter screen through add, duplicate refusal, search, edit and delete, checking
''' each save against the table with Stored. Toolbar clicks go through ClickToolbar, and the box
''' texts each click showed are read from Messages. The search goes by name: the name is typed into
''' its box before Help, and the found id lands in that box's Tag.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TransporterMasterTest

    ''' <summary>The stored rows of this transporter: "id,gstin,vehicle" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        ' Rows are matched on the exact transport name.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Trans_Id,GSTIN,Vehicle_Number from ELMEVEX_Transporter_Mst where Transport_Name='" & Name & "'").OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        ' Rows are joined with ";", so two rows for one name would fail the anchored match below.
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1) & "," & r(2)))
    End Function

    <Test>
    Public Sub TransporterNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf TransporterJob)
    End Sub

    Private Shared Sub TransporterJob()
        LogIn()

        frmLogin.FMain.MenuItemTransporterMaster.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormTransporterMaster).Single()
        ' The lambda reads the Form variable each time it is called, so it follows the reassigned
        ' Form after the screen is reopened.
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        Dim Name = "Transporter " & Now.Ticks

        ClickToolbar(Form, "Add")
        Box("TextBoxTransportName").Text = Name
        Box("TextBoxGSTIN").Text = "33ABCDE1234F1Z5"
        Box("TextBoxVehicleNumber").Text = "TN01AB1234"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        Assert.That(Row, Does.Match("^\d+,33ABCDE1234F1Z5,TN01AB1234$"), "one row, with an id given by the server")

        ClickToolbar(Form, "Add")
        ' Only the name is typed, in upper case. The refusal shows the name check ignores case.
        Box("TextBoxTransportName").Text = Name.ToUpper()
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Transporter Already Exists;"))
        ' The refused save leaves the stored row unchanged.
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        frmLogin.FMain.MenuItemTransporterMaster.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormTransporterMaster).Single()
        Box("TextBoxTransportName").Text = Name
        ClickToolbar(Form, "Help")
        ' The name box's Tag holds the id, so the three values rebuild the same "id,gstin,vehicle"
        ' text that Stored returns.
        Assert.That(Box("TextBoxTransportName").Tag & "," & Box("TextBoxGSTIN").Text & "," & Box("TextBoxVehicleNumber").Text, [Is].EqualTo(Row), "found again by the help")
        ClickToolbar(Form, "Edit")
        Box("TextBoxVehicleNumber").Text = "TN02CD5678"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Only the vehicle number differs, and the unchanged id shows the edit updated the row in
        ' place.
        Assert.That(Stored(Name), [Is].EqualTo(Row.Replace("TN01AB1234", "TN02CD5678")))

        ' The name is typed again before Help so that this transporter is the one loaded for
        ' delete.
        Box("TextBoxTransportName").Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
