' Customer Wise Item Sales (Reports > Sales, MnuCustomerWiseSales) opens FormItemWiselastsales (Tag
' CustomerWiseItemSales): Load lists the items the customer bought in the dates (the item picked alone), latest first;
' Print hands them to the report viewer; a customer who bought nothing gets "Records Not Found".
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ItemWiselastsalesTest

    <Test>
    Public Sub ItemsTheCustomerBoughtListedAndPrinted()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                Dim Id = DCReportBillWiseTest.Bill(N, 0)
                LogIn()
                Dim Form = DCReportBillWiseTest.Open(Of FormItemWiselastsales)(frmLogin.FMain.MnuCustomerWiseSales, "OB Customer " & N)
                Assert.That(Form.Tag, [Is].EqualTo("CustomerWiseItemSales"))
                DCReportBillWiseTest.Press(Form, "Buttonload")
                Assert.That(Messages, [Is].Empty)
                Dim BillNo = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Id)
                Assert.That(DCReportBillWiseTest.Grid(Form, "GridCusDtls", 1, 2, 3, 4, 5, 6), [Is].EqualTo("OB Item " & N & "," & BillNo & "," & LedgerReportTest.Day(0) & ",2,100.00,Nos" & N))
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(DCReportBillWiseTest.Printed("Product_Details_Description", "Quantity"), [Is].EqualTo("OB Item " & N & ",2.0000"), "printed")
                Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Sales_Bill_Id=" & Id & " returning 1")
                DCReportBillWiseTest.Press(Form, "Buttonload")
                Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a cancelled bill is no sale")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
