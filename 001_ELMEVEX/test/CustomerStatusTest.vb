' Admin > Update Customer Status opens UpdateCustomerMaster (the screen that keeps a ledger's Active status): the
' test's own ledger found by its name, made inactive and saved through CustomerSave, then active again.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CustomerStatusTest

    <Test>
    Public Sub LedgerMadeInactiveAndActive()
        ClientSession.InMessageLoop(AddressOf StatusJob)
    End Sub

    Private Shared Sub StatusJob()
        LogIn()
        Dim Name = "Status " & Now.Ticks
        Dim Id = UpdateCustomerMasterTest.NewLedger(Name, "")
        For Each Active In {False, True}
            frmLogin.FMain.MenuItemUpdateCustomerStatus.PerformClick()
            Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of UpdateCustomerMaster).Single()
            CType(Form.Controls.Find("TextboxName", True).First(), TextBox).Text = Name
            ClickToolbar(Form, "Help")
            Dim Box = CType(Form.Controls.Find("CheckBoxActive", True).First(), CheckBox)
            Assert.That(Box.Checked, [Is].EqualTo(Not Active), "found with its status")
            Box.Checked = Active
            ClickToolbar(Form, "Save")
            Assert.That(Messages, [Is].EqualTo("Record Saved;"))
            Assert.That(Rows("select Customer_Id,Active from ELMEVEX_CUSTOMER_MST where Customer_Name='" & Name & "'"), [Is].EqualTo(Id & "," & If(Active, "Y", "N")))
            Form.Dispose()
        Next
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
