' The currency job: Masters > Currency opens FormCurrencyMaster through the main window's menu; a new
' currency is saved through CurrencySave, found again by Search, refused when its name is taken,
' edited and deleted.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CurrencyMasterTest

    ''' <summary>Texts of the message boxes shown while Body ran; each is answered Yes (or OK). A help
    ''' window shown meanwhile gets Pick typed into its search box and Enter.</summary>
    Private Shared Function Run(ByVal Body As Action, Optional ByVal Pick As String = "") As String
        Dim Shown As String = ""
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name = "MessageBoxForm" Then
                                            Shown &= f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f) & ";"
                                            f.DialogResult = If(f.Controls.OfType(Of Button).Any(Function(b) b.DialogResult = DialogResult.Yes), DialogResult.Yes, DialogResult.OK)
                                        ElseIf TypeOf f Is frmHelp AndAlso f.Visible Then
                                            Dim Help As frmHelp = CType(f, frmHelp)
                                            Help.txtSrch.Text = Pick
                                            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Body()
        Closer.Stop()
        Return Shown
    End Function

    ''' <summary>Clicks the toolbar button with that Tag as a click does.</summary>
    Private Shared Function Click(ByVal Screen As FormCurrencyMaster, ByVal Tag As String, Optional ByVal Pick As String = "") As String
        Dim Button As ToolBarButton = Screen.tbrGeneral.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        Return Run(Sub() GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)}), Pick)
    End Function

    ''' <summary>The screen's control of that name (the designer declares them Private).</summary>
    Private Shared Function Box(ByVal Screen As Form, ByVal Name As String) As Control
        Return Screen.Controls.Find(Name, True)(0)
    End Function

    <Test>
    Public Sub CurrencyIsSavedFoundRefusedWhenDuplicateEditedAndDeleted()
        ClientSession.InMessageLoop(AddressOf CurrencyJob)
    End Sub

    Private Shared Sub CurrencyJob()
        ' Log in as the program starts, then Masters > Currency.
        Dim domDoc As New Xml.XmlDocument
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        Assert.That(Run(Sub() Login.BtnLogin.PerformClick()), [Is].Empty)
        frmLogin.FMain.MenuItemCurrency.PerformClick()
        Dim Screen As FormCurrencyMaster = Application.OpenForms.OfType(Of FormCurrencyMaster).Single()

        Dim Name As String = "Test Crown " & Now.Ticks
        Click(Screen, "Add")
        Box(Screen, "TextBoxCode").Text = "TCR"
        Box(Screen, "txtcurrency").Text = Name
        Box(Screen, "txtSymbol").Text = "Cr"
        Box(Screen, "textDecimal").Text = "3"
        Box(Screen, "txtExchange").Text = "1.25"
        Assert.That(Click(Screen, "Save"), [Is].EqualTo("Record Saved;"))
        Assert.That(Box(Screen, "txtcurrency").Text, [Is].Empty)

        Assert.That(Click(Screen, "Help", Name), Does.Not.Contain("Error"))
        Assert.That(Box(Screen, "txtcurrency").Text, [Is].EqualTo(Name))
        Assert.That(Val(Box(Screen, "txtcurrency").Tag), [Is].GreaterThan(0))
        Assert.That({Box(Screen, "TextBoxCode").Text, Box(Screen, "txtSymbol").Text, Box(Screen, "textDecimal").Text, Box(Screen, "txtExchange").Text}, [Is].EqualTo({"TCR", "Cr", "3", "1.25"}))
        Assert.That(CType(Box(Screen, "CheckBoxActive"), CheckBox).Checked And Not CType(Box(Screen, "CheckBoxBaseCurrency"), CheckBox).Checked, [Is].True)

        ' The same name again is refused with the form's duplicate message.
        Click(Screen, "Add")
        Box(Screen, "TextBoxCode").Text = "TC2"
        Box(Screen, "txtcurrency").Text = Name.ToUpper()
        Assert.That(Click(Screen, "Save"), [Is].EqualTo("Same Description Already Exists;"))
        Click(Screen, "Mode")

        ' Edit the symbol, after erasing the name (its key-up) and retyping it; Search shows the new one, same id.
        Click(Screen, "Help", Name)
        Dim Id As Long = Val(Box(Screen, "txtcurrency").Tag)
        Click(Screen, "Edit")
        Box(Screen, "txtcurrency").Text = ""
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box(Screen, "txtcurrency"), {New KeyEventArgs(Keys.Back)})
        Box(Screen, "txtcurrency").Text = Name
        Box(Screen, "txtSymbol").Text = "CR$"
        Assert.That(Click(Screen, "Save"), [Is].EqualTo("Record Saved;"))
        Click(Screen, "Help", Name)
        Assert.That(Val(Box(Screen, "txtcurrency").Tag), [Is].EqualTo(Id))
        Assert.That(Box(Screen, "txtSymbol").Text, [Is].EqualTo("CR$"))

        ' Delete; a search for its name then finds nothing.
        Assert.That(Click(Screen, "Delete"), [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Box(Screen, "txtcurrency").Text = Name
        Assert.That(Click(Screen, "Help", Name), [Is].EqualTo("Records Not Found;"))
        Assert.That(Box(Screen, "txtcurrency").Tag, [Is].Empty)
    End Sub

End Class
End Namespace
