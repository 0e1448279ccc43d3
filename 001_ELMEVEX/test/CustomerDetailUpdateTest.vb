' The Ledger List Detail job: Masters > Ledger List Detail opens FormCustomerDetailUpdate, which lists the ledgers
' (by a name start) in a grid; the changed rows are stored through CustomerDetailsUpdate, and a name that another
' ledger has is refused.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Single-threaded apartment for the WinForms screen this test drives.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CustomerDetailUpdateTest

    <Test>
    Public Sub LedgersListedChangedSavedDuplicateRefused()
        ClientSession.InMessageLoop(AddressOf ListJob)
    End Sub

    Private Shared Sub ListJob()
        LogIn()
        Dim Prefix = "List " & Now.Ticks
        Dim IdA = UpdateCustomerMasterTest.NewLedger(Prefix & " A", "Chennai")
        Dim IdB = UpdateCustomerMasterTest.NewLedger(Prefix & " B", "Madurai")

        frmLogin.FMain.MnuCustomerdetailupdate.PerformClick()
        Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerDetailUpdate).Single()
        Dim Grid = CType(Form.Controls.Find("GridDetails", True).First(), DataGridView)
        CType(Form.Controls.Find("TextBoxName", True).First(), TextBox).Text = Prefix
        ' The search lists the ledgers whose names start with Prefix. Both test ledgers are
        ' returned, ordered A then B.
        ClickToolbar(Form, "Help")
        Assert.That(String.Join(";", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Customer_Id").Value & "," & r.Cells("City").Value)),
                    [Is].EqualTo(IdA & ",Chennai;" & IdB & ",Madurai"), "the two ledgers listed")

        Grid.Rows(0).Cells("Phone").Value = "0422-111222"
        Grid.Rows(1).Cells("City").Value = "Salem"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = "select Customer_Name,Phone,City from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & IdA & "," & IdB & ") order by Customer_Id"
        ' B's phone was never set, so its field is empty between the commas.
        Assert.That(Rows(Stored), [Is].EqualTo(Prefix & " A,0422-111222,Chennai;" & Prefix & " B,,Salem"))

        ' "a" differs from A's name only by case, yet the save must be refused as a duplicate.
        Grid.Rows(1).Cells("Customer_Name").Value = Prefix & " a"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Same Name Already Exists;"))
        ' The refused save stores none of the grid's changes.
        Assert.That(Rows(Stored), [Is].EqualTo(Prefix & " A,0422-111222,Chennai;" & Prefix & " B,,Salem"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
