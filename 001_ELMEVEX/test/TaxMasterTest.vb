' The tax job: Masters > Tax opens FormTaxMaster, which saves through TaxSave into ELMEVEX_TAX_MST and finds its
' records again through clsGblSearch.ELMEVEX_TaxHelp (frmHelp).
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the tax master screen through a full cycle: add a tax, refuse the same description in
''' lower case, find the tax again through the help search, change its percentage and delete it.
''' Each outcome is checked two ways: against the collected dialog texts, and against the rows that
''' Stored reads from ELMEVEX_TAX_MST. The screen is opened through the Tax menu item each time by
''' Opened. The steps depend on their order, because each one uses the tax the previous step saved.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TaxMasterTest

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As TextBox
        Return CType(Form.Controls.Find(Name, True).First(), TextBox)
    End Function

    ''' <summary>The stored rows of this description: "id,code,percentage,type,active,fiscal year" each.</summary>
    Private Shared Function Stored(ByVal Name As String) As String
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Tax_Id,Tax_Code,Tax_Percentage,Tax_Type,Active,Fiscal_Year from ELMEVEX_TAX_MST where Tax_Description='" & Name & "'").OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Return ""
        ' Each value is trimmed before the values are joined, so the regular expressions and
        ' equality checks see no surrounding spaces.
        Return String.Join(";", Ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) Trim(CStr(v))))))
    End Function

    <Test>
    Public Sub TaxNewFindEditDuplicateDelete()
        ClientSession.InMessageLoop(AddressOf TaxJob)
    End Sub

    ''' <summary>
    ''' Single throws unless exactly one tax screen is open, so the previous screen must be disposed
    ''' before this call.
    ''' </summary>
    Private Shared Function Opened() As FormTaxMaster
        frmLogin.FMain.MenuItemTax.PerformClick()
        Return Application.OpenForms.OfType(Of FormTaxMaster).Single()
    End Function

    Private Shared Sub TaxJob()
        LogIn()

        Dim Form = Opened()
        Dim Name = "GST " & Now.Ticks
        ClickToolbar(Form, "Add")
        Box(Form, "TextboxCode").Text = "G18"
        Box(Form, "TextBoxDescription").Text = Name
        Box(Form, "TextBoxPercentage").Text = "18"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name)
        ' A new tax is expected to be stored with type V, active Y and the session's fiscal year.
        ' The percentage may come back with decimals, hence (\.0+)?.
        Assert.That(Row, Does.Match("^\d+,G18,18(\.0+)?,V,Y," & Trim(gblFiscalYear) & "$"))
        Dim Id = Row.Split(","c)(0)

        ClickToolbar(Form, "Add")
        ' The lower-case description is refused, and the stored row stays unchanged.
        Box(Form, "TextBoxDescription").Text = Name.ToLower()
        Box(Form, "TextBoxPercentage").Text = "5"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Description Already Exists;"))
        Assert.That(Stored(Name), [Is].EqualTo(Row))
        ' Mode cancels the refused add before the screen is closed.
        ClickToolbar(Form, "Mode")

        Form.Dispose()
        Form = Opened()
        Box(Form, "TextBoxDescription").Text = Name
        ClickToolbar(Form, "Help")
        ' The help search fills the Tag with the id and shows the percentage with two decimals,
        ' 18.00.
        Assert.That(Box(Form, "TextBoxDescription").Tag & "," & Box(Form, "TextboxCode").Text & "," & Box(Form, "TextBoxPercentage").Text, [Is].EqualTo(Id & ",G18,18.00"), "found again by the help")
        ClickToolbar(Form, "Edit")
        Box(Form, "TextBoxPercentage").Text = "12"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The edit keeps the id and code and stores 12.
        Assert.That(Stored(Name), Does.Match("^" & Id & ",G18,12(\.0+)?,V,Y,"))

        Box(Form, "TextBoxDescription").Text = Name
        ClickToolbar(Form, "Help")
        ' The delete prompt is answered, then deletion is confirmed.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(Name), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
