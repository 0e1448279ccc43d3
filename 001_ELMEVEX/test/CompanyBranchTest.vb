' The company branch job: Masters > Company Branch opens FormCompanyBranchMaster, which saves a branch of the
' company logged in to through CompanyBranchSave into ELMEVEX_COMPANY_BRANCH and finds it again through
' clsGblSearch.ELMEVEX_CompanyBranchTypeHelp (frmHelp); the login lists it under its company.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Logs in, opens the company branch screen and saves a uniquely named branch, then checks it both
''' in the table and in the company list that the login service returns. A capitalised copy is
''' refused as a duplicate, and the branch the session is logged in to cannot be deleted. The new
''' branch, found again by the help, is then deleted. BrName is one control, fetched once and reused
''' for every step, since the screen stays open throughout.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CompanyBranchTest

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        Return Form.Controls.Find(Name, True).First()
    End Function

    <Test>
    Public Sub BranchNewFindDuplicateDelete()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                frmLogin.FMain.MenuItemBranch.PerformClick()
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyBranchMaster).Single()
                Dim Name = "Branch " & Now.Ticks, BrName = Box(Form, "TextBoxBranchName")

                ClickToolbar(Form, "Add")
                BrName.Text = Name
                Box(Form, "TextBoxCity").Text = "Coimbatore"
                Box(Form, "TextBoxStateCode").Text = "33"
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                ' Filtering on company, name, city and state id checks each typed field, and
                ' "^\d+$" allows exactly one row.
                Dim Id = Rows("select Branch_Id from ELMEVEX_COMPANY_BRANCH where Company_Id=" & gblCompId & " and Branch_Name='" & Name & "' and City='Coimbatore' and StateId=33")
                Assert.That(Id, Does.Match("^\d+$"), "one row of the company logged in to")
                Dim Listed As New Xml.XmlDocument
                Listed.LoadXml(New WovenServ.WovenService().LoginRet.OuterXml)
                ' The XPath counts any element that carries all three values, so the branch must
                ' appear exactly once in the login list.
                Assert.That(Listed.SelectNodes("//*[Branch_Id='" & Id & "' and Branch_Name='" & Name & "' and Company_Id='" & gblCompId & "']").Count, [Is].EqualTo(1), "listed by the login")

                ClickToolbar(Form, "Add")
                BrName.Text = Name.ToUpper()
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Same Branch Already Exists;"))
                ClickToolbar(Form, "Mode")

                ' The branch logged in to is in use: its delete is refused.
                BrName.Text = gblBranchDet.Branch_Name
                ClickToolbar(Form, "Help")
                ClickToolbar(Form, "Delete")
                Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";" & Global_Delete_Transaction_Found_Message & ";"))

                BrName.Text = Name
                ClickToolbar(Form, "Help")
                ' Help puts the branch id in the name box's Tag.
                Assert.That(BrName.Tag & "," & Box(Form, "TextBoxCity").Text, [Is].EqualTo(Id & ",Coimbatore"), "found again by the help")
                ClickToolbar(Form, "Delete")
                Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
                Assert.That(Rows("select Branch_Id from ELMEVEX_COMPANY_BRANCH where Branch_Name='" & Name & "'"), [Is].Empty)
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
