' The sales order close job: Sales > Sales Order Close opens FormSalesOrderCancellation, which finds an open order
' through ELMEVEX_Order_NoHelp and closes it through SalesOrderCancellation; with no order it refuses.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesOrderCloseTest

    <Test>
    Public Sub OrderClosedAndNoLongerOffered()
        ClientSession.InMessageLoop(AddressOf CloseJob)
    End Sub

    Private Shared Sub CloseJob()
        LogIn()
        Dim Order = SalesOrderTest.NewOrder("SO close " & Now.Ticks).Split(","c)
        frmLogin.FMain.MenuItemSalesOrderClose.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderCancellation).Single()
        Dim Number = CType(Form.Controls.Find("txtSalesOrderNo", True).First(), TextBox)
        Assert.That(Messages, [Is].Empty)

        Number.Text = Order(1)
        ClickToolbar(Form, "Help")
        Assert.That(CStr(Number.Tag), [Is].EqualTo(Order(0)), "the open order found")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Do You Want to Close the Sales Order ?;Sales Order Closed;"))
        Assert.That(Rows("select SOCancellation,ClosedDate=current_date,ClosedBy from ELMEVEX_SalesOrder_Hdr where Order_Id=" & Order(0)), [Is].EqualTo("Y,true," & gblUserId))

        ' Closed, it is no longer offered; with no order chosen the close is refused.
        Number.Text = Order(1)
        ClickToolbar(Form, "Help")
        Assert.That(CStr(Number.Tag), [Is].Empty)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Sales Order;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
