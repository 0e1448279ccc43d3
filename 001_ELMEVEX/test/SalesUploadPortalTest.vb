' The Sales Upload In Customer Portal job: Sales > Sales Upload In Customer Portal opens FromSalesUploadPortal (from
' MdiMain's own handler), which lists the invoices of the dates not yet uploaded; the ticked ones are stored in
' ELMEVEX_SALES_PORTAL_UPLOAD through SalesUpdateInPortal.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesUploadPortalTest

    <Test>
    Public Sub InvoiceListedUploaded()
        ClientSession.InMessageLoop(AddressOf PortalJob)
    End Sub

    Private Shared Sub PortalJob()
        LogIn()
        Dim Day As New Date(2001, 2, 6)
        Dim Id = SalesBillCancelTest.NewBill(Day)
        Dim Form = SalesBillCancelTest.Listed(Of FromSalesUploadPortal)(frmLogin.FMain.MenuItemSalesUploadCusPortal, Day)
        ClickToolbar(Form, "Help")
        SalesBillCancelTest.BillRow(Form, Id).Cells("Select").Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select TPU.Customer_Id from ELMEVEX_SALES_PORTAL_UPLOAD as TPU join ELMEVEX_Sales_Bill_Header as SBH on SBH.Sales_Bill_Id=TPU.Sales_Bill_Id and SBH.Customer_Id is not distinct from TPU.Customer_Id where TPU.Sales_Bill_Id=" & Id),
                    [Is].Not.Empty, "stored with the bill's customer")
        Assert.That(SalesBillCancelTest.BillRow(Form, Id), [Is].Null, "an uploaded bill is no longer listed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
