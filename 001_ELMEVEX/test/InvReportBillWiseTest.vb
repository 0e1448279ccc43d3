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
                Dim N = CStr(Now.Ticks)
                Dim Id = DCReportBillWiseTest.Bill(N, 0)
                LogIn()
                Dim Form = DCReportBillWiseTest.Open(Of FormInvReportBillWise)(frmLogin.FMain.MnuInvdetails, "OB Customer " & N)
                Assert.That(Form.Tag, [Is].EqualTo("CustOutStadingBillwise"))
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].Empty)
                Assert.That(DCReportBillWiseTest.Grid(Form, "GridDetails", 3, 4, 5, 6, 7, 8, 10, 12, 15, 16, 17, 19, 21, 25),
                            [Is].EqualTo("OB Customer " & N & ",33AAA,Tamil Nadu,OB Item " & N & ",8471,2,18,200.0000,0.00,18.00,18.00,236.00,PO" & N & ",No"))
                DCReportBillWiseTest.Press(Form, "Button1")
                Assert.That(DCReportBillWiseTest.Printed("ItemName", "NetAmount"), [Is].EqualTo("OB Item " & N & ",236.00"), "printed")
                Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Sales_Bill_Id=" & Id & " returning 1")
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a cancelled bill is left out")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
