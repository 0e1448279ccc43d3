' Invoice wise Detail (Reports > Sales, MnuInvdetails) opens FormInvReportBillWise (Tag CustOutStadingBillwise): Load
' lists each line of the customer's sales bills of the dates with its taxes (USP_INV_Wise_Sales_Report); Print hands
' them to the report viewer.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class InvReportBillWiseTest

    <Test>
    Public Sub BillLinesWithTheirTaxesLoadedAndPrinted()
        ClientSession.InMessageLoop(
            Sub()
                ' A bill of 2 x 100 at 18% saved through the sales bill screen (GSTPer 18, CGST 9, SGST 9).
                Dim N = CStr(Now.Ticks)
                Dim Id = SalesBillTest.SavedBill(N, 18, "33ABCDE1234F1Z5").Split(","c)(0)
                Dim Form = DCReportBillWiseTest.Open(Of FormInvReportBillWise)(frmLogin.FMain.MnuInvdetails, "SB Customer " & N)
                Assert.That(Form.Tag, [Is].EqualTo("CustOutStadingBillwise"))
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].Empty)
                Assert.That(DCReportBillWiseTest.Grid(Form, "GridDetails", 3, 4, 5, 6, 7, 8, 10, 12, 15, 16, 17, 19, 21, 25),
                            [Is].EqualTo("SB Customer " & N & ",33ABCDE1234F1Z5,,SB Item " & N & ",8471,2,18,200.0000,0.00,18.00,18.00,236.00,,No"))
                DCReportBillWiseTest.Press(Form, "Button1")
                Assert.That(DCReportBillWiseTest.Printed("ItemName", "NetAmount"), [Is].EqualTo("SB Item " & N & ",236.00"), "printed")
                Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Sales_Bill_Id=" & Id & " returning 1")
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a cancelled bill is left out")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
