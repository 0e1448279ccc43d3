' The Updated in Tally job: Sales > Updated in Tally opens FromSalesTallyInUpdate (from MdiMain's own handler), which
' lists the invoices of the dates not yet updated in Tally; the ticked ones are stored with UpdatedInTally "Y".
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesTallyUpdateTest

    <Test>
    Public Sub InvoiceListedMarkedUpdated()
        ClientSession.InMessageLoop(AddressOf TallyJob)
    End Sub

    Private Shared Sub TallyJob()
        LogIn()
        Dim Day As New Date(2001, 2, 5)
        Dim Id = SalesBillCancelTest.NewBill(Day)
        Dim Form = SalesBillCancelTest.Listed(Of FromSalesTallyInUpdate)(frmLogin.FMain.MnuUpdatedintally, Day)
        ClickToolbar(Form, "Help")
        SalesBillCancelTest.BillRow(Form, Id).Cells("Select").Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select UpdatedInTally from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id), [Is].EqualTo("Y"))
        Assert.That(SalesBillCancelTest.BillRow(Form, Id), [Is].Null, "an updated bill is no longer listed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
