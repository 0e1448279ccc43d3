' The product category job: log in, open Masters > Product Category, add a category, find it with the search,
' refuse the same description again, edit it and delete it, through FormCategoryMaster, ProductCategorySave and
' the web-service stand-in.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CategoryMasterTest

    ''' <summary>
    ''' Runs Action while a timer answers the message boxes it shows (Yes/OK); returns their texts,
    ''' each followed by ";". Code holds the form's code box as each box was shown.
    ''' </summary>
    Private Shared Function Answering(ByVal Action As Action, ByVal Form As FormCategoryMaster, Optional ByRef Code As String = "") As String
        Dim Shown As String = "", Seen As String = ""
        ' A Windows Forms timer ticks on the UI thread through the message loop. It still fires
        ' while a modal box runs its own loop inside Action, checking every 50 ms.
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    ' OpenForms is copied with ToArray because answering a box
                                    ' closes it, which changes the collection while it is being
                                    ' walked.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                        ' The box's text and buttons come from private fields of
                                        ' its form, read by reflection.
                                        Shown &= f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f) & ";"
                                        ' The code box is read at the moment each box shows, so
                                        ' Code ends up holding its text at the last box.
                                        Seen = Box(Form, "TextboxCode").Text
                                        Dim Yes = CType(f.GetType().GetField("buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Button()).
                                            FirstOrDefault(Function(b) b IsNot Nothing AndAlso (b.DialogResult = DialogResult.Yes OrElse b.DialogResult = DialogResult.OK))
                                        ' Yes or OK is pressed so that confirmations such as a
                                        ' delete go ahead. A box with neither button is simply
                                        ' closed.
                                        If Yes IsNot Nothing Then Yes.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Closer.Start()
        Action()
        Closer.Stop()
        ' Code is set only after Action returns, from what the timer last saw.
        Code = Seen
        Return Shown
    End Function

    ''' <summary>A control of the form by its name.</summary>
    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        ' Single throws unless exactly one control in the form's tree has the name.
        Return Form.Controls.Find(Name, True).Single()
    End Function

    ''' <summary>A toolbar button clicked as the user clicks it (the ToolBar raises ButtonClick).</summary>
    Private Shared Function Click(ByVal Form As FormCategoryMaster, ByVal Tag As String, Optional ByRef Code As String = "") As String
        ' The button is the first whose Tag equals Tag. OnButtonClick is protected, so it is
        ' invoked by reflection to raise ButtonClick as a real click would.
        Dim Button = Form.tbrGeneral.Buttons.Cast(Of ToolBarButton).First(Function(b) CStr(b.Tag) = Tag)
        Dim OnButtonClick = GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return Answering(Sub() OnButtonClick.Invoke(Form.tbrGeneral, {New ToolBarButtonClickEventArgs(Button)}), Form, Code)
    End Function

    ''' <summary>The stored rows of a description: Category_Id, Category_Code, CHSNCode.</summary>
    Private Shared Function Stored(ByVal Description As String) As DataTable
        ' The rows are read straight from the service, not from the form. When the result holds no
        ' table, an empty DataTable is returned, so Rows.Count is 0.
        Dim Ds = GetDataSet(New WovenServ.WovenService().ExecuteQuery("select Category_Id,Category_Code,CHSNCode from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Description='" & Description & "'").OuterXml, "")
        Return If(Ds Is Nothing OrElse Ds.Tables.Count = 0, New DataTable, Ds.Tables(0))
    End Function

    <Test>
    Public Sub CategoryIsAddedFoundRefusedTwiceEditedAndDeleted()
        ClientSession.InMessageLoop(AddressOf CategoryJob)
    End Sub

    Private Shared Sub CategoryJob()
        Dim domDoc As New Xml.XmlDocument
        ' The login data comes from the service's LoginRet. gblCompanyDS is set before the login
        ' form is built and the admin user is logged in.
        domDoc.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
        gblCompanyDS = cnvtToDs(domDoc)
        Dim Login As New frmLogin(cnvtToDs(domDoc))
        Login.Show()
        Login.txtUserCode.Text = "admin"
        Login.txtPassword.Text = "admin"
        Login.BtnLogin.PerformClick()
        Assert.That(frmLogin.FMain, [Is].Not.Null)

        frmLogin.FMain.MenuItemProductCategory.PerformClick()
        Dim Cat = frmLogin.FMain.MdiChildren.OfType(Of FormCategoryMaster).Single()
        Dim Name = "CABLES " & DateTime.Now.Ticks

        Click(Cat, "Add")
        Box(Cat, "TextBoxDescription").Text = Name
        Box(Cat, "TextBoxHSNCode").Text = "8544"
        Dim Code As String = ""
        ' Code receives the code box's text as it stood when the Record Saved box showed.
        Assert.That(Click(Cat, "Save", Code), [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(Name).Rows(0)
        Assert.That(Val(Row("Category_Code")), [Is].GreaterThan(0), "the server numbers the code")
        Assert.That(Code, [Is].EqualTo(CStr(Row("Category_Code"))), "the form shows the new code")

        Box(Cat, "TextBoxDescription").Text = Name
        ' A search by description shows no box and fills in the code and HSN code of the saved
        ' row.
        Assert.That(Click(Cat, "Help"), [Is].Empty)
        Assert.That(Box(Cat, "TextboxCode").Text, [Is].EqualTo(CStr(Row("Category_Code"))))
        Assert.That(Box(Cat, "TextBoxHSNCode").Text, [Is].EqualTo("8544"))

        Click(Cat, "Mode")
        Click(Cat, "Add")
        Box(Cat, "TextBoxDescription").Text = Name
        ' A second category with the same description is refused, and the table still holds one
        ' row for it.
        Assert.That(Click(Cat, "Save"), [Is].EqualTo("Same Description Already Exists;"))
        Assert.That(Stored(Name).Rows.Count, [Is].EqualTo(1))
        Click(Cat, "Mode")

        Box(Cat, "TextBoxDescription").Text = Name
        Click(Cat, "Help")
        Click(Cat, "Edit")
        Box(Cat, "TextBoxHSNCode").Text = "8536"
        Assert.That(Click(Cat, "Save"), [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(Name).Rows(0)("CHSNCode"), [Is].EqualTo("8536"))

        Box(Cat, "TextBoxDescription").Text = Name
        Click(Cat, "Help")
        ' EndsWith is used because a confirmation question is shown first and is answered Yes by
        ' Answering.
        Assert.That(Click(Cat, "Delete"), Does.EndWith("Record Deleted;"))
        Assert.That(Stored(Name).Rows.Count, [Is].EqualTo(0))
    End Sub

End Class
End Namespace
