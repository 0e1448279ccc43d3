' The tax job: Masters > Tax opens FormTaxMaster, which saves through TaxSave into ELMEVEX_TAX_MST and finds its
' records again through clsGblSearch.ELMEVEX_TaxHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TaxMasterTest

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
    Private Shared Sub Click(ByVal Form As FormTaxMaster, ByVal Tag As String)
        Dim Button = Form.tbrGeneral.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        Answering(Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)}))
    End Sub

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this description: "id,code,percentage,type,active,fiscal year" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Tax_Id,Tax_Code,Tax_Percentage,Tax_Type,Active,Fiscal_Year from ELMEVEX_TAX_MST where Tax_Description='" & Name & "'").OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) Trim(CStr(v))))))
    End Function

    <Test>
    Public Sub TaxNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf TaxJob)
    End Sub

    Private Shared Function Opened() As FormTaxMaster
        frmLogin.FMain.MenuItemTax.PerformClick()
        Return Application.OpenForms.OfType(Of FormTaxMaster).Single()
    End Function

    Private Shared Sub TaxJob()
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        Answering(Sub() Login.BtnLogin.PerformClick())
        Assert.That(frmLogin.FMain, [Is].Not.Null, "logged in")

        Dim Form = Opened()
        Dim Name = "GST " & Now.Ticks
        Click(Form, "Add")
        Box(Form, "TextboxCode").Text = "G18"
        Box(Form, "TextBoxDescription").Text = Name
        Box(Form, "TextBoxPercentage").Text = "18"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        Assert.That(Row, Does.Match("^\d+,G18,18(\.0+)?,V,Y," & Trim(gblFiscalYear) & "$"))
        Dim Id = Row.Split(","c)(0)

        Click(Form, "Add")
        Box(Form, "TextBoxDescription").Text = Name.ToLower()
        Box(Form, "TextBoxPercentage").Text = "5"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Description Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        Click(Form, "Mode")

        Form.Dispose()
        Form = Opened()
        Box(Form, "TextBoxDescription").Text = Name
        Click(Form, "Help")
        Assert.That(Box(Form, "TextBoxDescription").Tag & "," & Box(Form, "TextboxCode").Text & "," & Box(Form, "TextBoxPercentage").Text, [Is].EqualTo(Id & ",G18,18.00"), "found again by the help")
        Click(Form, "Edit")
        Box(Form, "TextBoxPercentage").Text = "12"
        Click(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(Name), Does.Match("^" & Id & ",G18,12(\.0+)?,V,Y,"))

        Box(Form, "TextBoxDescription").Text = Name
        Click(Form, "Help")
        Click(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
