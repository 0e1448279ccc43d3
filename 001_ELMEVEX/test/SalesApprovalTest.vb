' The Sales Invoice Approval job: Approval > Sales Invoice Approval opens FormSalesApproval, which lists the invoices
' of the dates that wait for approval; the ticked ones are stored approved (APPROVED, ApprovedDate, ApprovedBy).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesApprovalTest

    <Test>
    Public Sub InvoiceListedApprovedNoneTickedRefused()
        ClientSession.InMessageLoop(AddressOf ApprovalJob)
    End Sub

    Private Shared Sub ApprovalJob()
        LogIn()
        Dim Day As New Date(2001, 2, 4)
        Dim Id = SalesBillCancelTest.NewBill(Day)
        Dim Form = SalesBillCancelTest.Listed(Of FormSalesApproval)(frmLogin.FMain.MnuSalesApproval, Day)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Invoice to Approve;"))

        ClickToolbar(Form, "Help")
        SalesBillCancelTest.BillRow(Form, Id).Cells("Select").Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select APPROVED,convert(varchar(10),ApprovedDate,112),ApprovedBy from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id),
                    [Is].EqualTo("Y," & Today.ToString("yyyyMMdd") & "," & gblUserId))
        Assert.That(SalesBillCancelTest.BillRow(Form, Id), [Is].Null, "an approved bill no longer waits")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
