' The company job: Masters > Company opens FormCompanyMaster, which saves through CompanySave into
' ELMEVEX_COMPANY_MST and finds its records again through clsGblSearch.ELMEVEX_CompanylogHelp (frmHelp).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CompanyMasterTest

    Private Shared Function Box(ByVal Form As Form, ByVal Name As String) As Control
        Return Form.Controls.Find(Name, True).First()
    End Function

    <Test>
    Public Sub CompanyNewFindEditDelete()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                frmLogin.FMain.MenuItemCompany.PerformClick()
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
                Dim Name = "Company " & Now.Ticks, CoName = Box(Form, "TextboxName")

                ClickToolbar(Form, "Add")
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))
                CoName.Text = Name
                Box(Form, "CmbCity").Text = "Madurai"
                Box(Form, "txtGSTIN").Text = "33ABCDE1234F1Z5"
                Box(Form, "txtSMTPServer").Text = "smtp.example.com"
                Box(Form, "txtSMTPPort").Text = "587"
                CType(Box(Form, "chkSSLRequired"), CheckBox).Checked = True
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                Dim Row = Rows("select Company_Id,City,TNGST,SMTPPort,SSLRequired,Active from ELMEVEX_COMPANY_MST where Company_Name='" & Name & "'")
                Assert.That(Row, Does.Match("^\d+,Madurai,33ABCDE1234F1Z5,587,true,Y$"))

                ClickToolbar(Form, "Add")
                CoName.Text = Name.ToUpper()
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Same Company Already Exists;"))
                ClickToolbar(Form, "Mode")

                Form.Dispose()
                frmLogin.FMain.MenuItemCompany.PerformClick()
                Form = frmLogin.FMain.MdiChildren.OfType(Of FormCompanyMaster).Single()
                CoName = Box(Form, "TextboxName")
                CoName.Text = Name
                ClickToolbar(Form, "Help")
                Assert.That(Messages, [Is].Empty)
                Assert.That(CoName.Tag & "," & Box(Form, "CmbCity").Text & "," & Box(Form, "txtGSTIN").Text & "," & Box(Form, "txtSMTPPort").Text, [Is].EqualTo(Row.Replace(",true,Y", "")), "found again by the help")
                Assert.That(CType(Box(Form, "chkSSLRequired"), CheckBox).Checked, [Is].True)
                Dim Id = CoName.Tag
                ClickToolbar(Form, "Edit")
                Box(Form, "TextBoxContactPerson").Text = "Meena"
                ClickToolbar(Form, "Save")
                Assert.That(Messages, [Is].EqualTo("Record Saved;"))
                Assert.That(Rows("select Contact_Person,City from ELMEVEX_COMPANY_MST where Company_Id=" & Id), [Is].EqualTo("Meena,Madurai"))

                CoName.Text = Name
                ClickToolbar(Form, "Help")
                ClickToolbar(Form, "Delete")
                Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
                Assert.That(Rows("select Company_Id from ELMEVEX_COMPANY_MST where Company_Name='" & Name & "'"), [Is].Empty)
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
