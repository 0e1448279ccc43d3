' Bill wise Profit Loss (FormProfitLossReportBillWise, Tag "Profit Loss Report") from its menu item: the test's own bill
' of 2 x 100 at a purchase rate of 80 loaded into the grid (sales 200, cost 160, profit 40, 25 % on cost) and printed;
' once the bill is cancelled it is no longer listed.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProfitLossReportBillWiseTest

    <Test>
    Public Sub ProfitOfTheCustomersBill()
        ClientSession.InMessageLoop(AddressOf BillWiseJob)
    End Sub

    Private Shared Sub BillWiseJob()
        Dim N = CStr(Now.Ticks)
        Dim Bill = SalesRegisterMonthWiseTest.Documents(N)
        LogIn()
        Dim Form = SalesRegisterMonthWiseTest.Open(Of FormProfitLossReportBillWise)(frmLogin.FMain.MnuProfitLossReport, N)
        SalesRegisterMonthWiseTest.Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].Empty)
        Form.GridBillWisePL.Row = 1
        Assert.That(String.Join(",", {3, 4, 5, 6, 7}.Select(Function(c)
                                                               Form.GridBillWisePL.Col = c
                                                               Return Form.GridBillWisePL.Text
                                                           End Function)), [Is].EqualTo("PL Customer " & N & ",200,160,40,25.00"), "the bill's profit")
        Form.GridBillWisePL.Row = Form.GridBillWisePL.MaxRows
        Assert.That(String.Join(",", {1, 4, 5, 6}.Select(Function(c)
                                                         Form.GridBillWisePL.Col = c
                                                         Return Form.GridBillWisePL.Text
                                                     End Function)), [Is].EqualTo("Total,200.00,160.00,40.00"), "the totals on the last row")
        SalesRegisterMonthWiseTest.Press(Form, "ButtonShowReport")
        Assert.That(SalesRegisterMonthWiseTest.Printed("", "Customer_Name", "SalesAmt", "PurchaseAmt"), [Is].EqualTo("PL Customer " & N & ",200.0000,160.0000"), "printed")
        SalesRegisterMonthWiseTest.CloseViewer()
        Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Sales_Bill_Id=" & Bill & " returning 1")
        SalesRegisterMonthWiseTest.Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a cancelled bill has no profit")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
