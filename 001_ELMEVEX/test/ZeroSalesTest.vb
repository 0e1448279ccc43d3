' ZeroSalesCustomer (Reports > Sales, MnuItemZeroSales) opens FormZeroSales: Show prints the customers of the company
' with no sales in the months asked (USP_MonthWise_SalesRegister_Report); a cancelled bill is no sale; the month is
' required.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ZeroSalesTest

    <Test>
    Public Sub CustomersWithoutSalesPrinted()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                ' The assertions below expect each bill's customer to be "OB Customer " followed
                ' by the first argument.
                DCReportBillWiseTest.Bill(N, 0)
                Dim Cancelled = DCReportBillWiseTest.Bill("Z" & N, 0)
                ' The second bill is marked cancelled, so its customer counts as having no sales
                ' and is printed with total 0.
                Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Sales_Bill_Id=" & Cancelled & " returning 1")
                LogIn()
                Answering(AddressOf frmLogin.FMain.MnuItemZeroSales.PerformClick)
                Assert.That(Messages, [Is].Empty, "opens without an error")
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormZeroSales).Single()
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Dim Shown = DCReportBillWiseTest.Printed("Customer_Name", "Total")
                Assert.That(Shown, Does.Contain("OB Customer Z" & N & ",0"), "the customer whose bill is cancelled sold nothing")
                Assert.That(Shown, Does.Not.Contain("OB Customer " & N & ","), "the customer with a bill is left out")
                ' Selecting index 0 makes Show refuse with the month prompt instead of printing.
                CType(Form.Controls.Find("ComboBoxMonth", True).First(), ComboBox).SelectedIndex = 0
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].EqualTo("Please select the month ;"))
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
