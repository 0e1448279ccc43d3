' Admin > API Config opens FormApiConfig (Tag R): a GST service setting of the company's branch saved through
' ApiConfig_Save into TblApiConfig, refused without bill type or URL and when the same bill type and environment are
' configured already; found again by the search (ELMEVEX_ApiConfigHelp, by the user name), edited and deleted.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ApiConfigTest

    <Test>
    Public Sub SettingSavedRefusedFoundEditedDeleted()
        ClientSession.InMessageLoop(AddressOf ApiConfigJob)
    End Sub

    Private Shared Sub ApiConfigJob()
        LogIn()
        ' Env and User end in the tick count modulo 100000000, up to eight digits: ticks ending
        ' 123456789 give "TEST23456789". So each run's row is told apart from others, and Stored
        ' reads back only the rows of this run's environment.
        Dim Env = "TEST" & Now.Ticks Mod 100000000, User = "api" & Now.Ticks Mod 100000000
        Dim Stored = Function() Rows("select CompanyID,BranchID,BillType,URL,CustomerCode,APIId,APISecret,USERName,Password from TblApiConfig where Productiontype='" & Env & "'")
        frmLogin.FMain.MenuApiConfig.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormApiConfig).Single()
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        ClickToolbar(Form, "Add")
        Form.ComboBoxProductiontype.Text = Env
        ClickToolbar(Form, "Save")
        ' Save checks the bill type before the URL, so each refusal is asserted before the next
        ' field is filled.
        Assert.That(Messages, [Is].EqualTo("Please Select the Bill Type;"))
        Form.ComboBoxBillType.Text = "Ewaybill"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the URL;"))
        Form.TextBoxURL.Text = "http://localhost/eway"
        Form.TextBoxCustomerCode.Text = "C9" : Form.TextBoxAPIId.Text = "id9" : Form.TextBoxAPISecret.Text = "secret9"
        Form.TextBoxUserName.Text = User : Form.TextBoxPassword.Text = "pw9"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Company and branch are taken from the logged-in globals gblCompId and gblBranchId, not
        ' from anything typed on the form.
        Assert.That(Stored(), [Is].EqualTo(gblCompId & "," & gblBranchId & ",Ewaybill,http://localhost/eway,C9,id9,secret9," & User & ",pw9"))

        ClickToolbar(Form, "Add")
        ' The bill type and environment match the saved row and only the URL differs, so the save
        ' must be refused as a duplicate configuration.
        Form.ComboBoxBillType.Text = "Ewaybill" : Form.ComboBoxProductiontype.Text = Env : Form.TextBoxURL.Text = "http://localhost/other"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Bill Type Already Configured;"))
        ' Mode leaves the refused add before the form is disposed.
        ClickToolbar(Form, "Mode")
        Form.Dispose()

        ' A freshly opened form shows that the search reads the stored row rather than values left
        ' on screen.
        frmLogin.FMain.MenuApiConfig.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormApiConfig).Single()
        ' The search is keyed on the user name typed here.
        Form.TextBoxUserName.Text = User
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty)
        Assert.That(Form.ComboBoxBillType.Text & "," & Form.ComboBoxProductiontype.Text & "," & Form.TextBoxURL.Text & "," & Form.TextBoxAPISecret.Text,
                    [Is].EqualTo("Ewaybill," & Env & ",http://localhost/eway,secret9"), "found again")
        ClickToolbar(Form, "Edit")
        Form.TextBoxURL.Text = "http://localhost/eway2"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Stored is still filtered by this run's environment, so finding the new URL there means
        ' the edit updated the same row.
        Assert.That(Stored(), Does.Contain(",Ewaybill,http://localhost/eway2,"), "the same setting, edited")
        Form.TextBoxUserName.Text = User
        ' The record is found again before Delete so that the delete acts on the loaded setting.
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
