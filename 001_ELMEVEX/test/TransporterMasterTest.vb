' The transporter job: Masters > Transporter Master opens FormTransporterMaster, which saves through TransporterSave
' into ELMEVEX_Transporter_Mst and finds its records again through ELMEVEX_TransporterHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TransporterMasterTest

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

    ''' <summary>The stored rows of this transporter: "id,gstin,vehicle" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Trans_Id,GSTIN,Vehicle_Number from ELMEVEX_Transporter_Mst where Transport_Name='" & Name & "'").OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "," & r(1) & "," & r(2)))
    End Function

    <Test>
    Public Sub TransporterNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf TransporterJob)
    End Sub

    Private Shared Sub TransporterJob()
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        Answering(Sub() Login.BtnLogin.PerformClick())
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

        frmLogin.FMain.MenuItemTransporterMaster.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormTransporterMaster).Single()
        Dim Box As Func(Of String, TextBox) = Function(n) CType(Form.Controls.Find(n, True).First(), TextBox)
        Dim Name = "Transporter " & Now.Ticks

        Click(Form, "Add")
        Box("TextBoxTransportName").Text = Name
        Box("TextBoxGSTIN").Text = "33ABCDE1234F1Z5"
        Box("TextBoxVehicleNumber").Text = "TN01AB1234"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        Assert.That(Row, Does.Match("^\d+,33ABCDE1234F1Z5,TN01AB1234$"), "one row, with an id given by the server")

        Click(Form, "Add")
        Box("TextBoxTransportName").Text = Name.ToUpper()
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Transporter Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        Click(Form, "Mode")

        Form.Dispose()
        frmLogin.FMain.MenuItemTransporterMaster.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormTransporterMaster).Single()
        Box("TextBoxTransportName").Text = Name
        Click(Form, "Help")
        Assert.That(Box("TextBoxTransportName").Tag & "," & Box("TextBoxGSTIN").Text & "," & Box("TextBoxVehicleNumber").Text, [Is].EqualTo(Row), "found again by the help")
        Click(Form, "Edit")
        Box("TextBoxVehicleNumber").Text = "TN02CD5678"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row.Replace("TN01AB1234", "TN02CD5678")))

        Box("TextBoxTransportName").Text = Name
        Click(Form, "Help")
        Click(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
