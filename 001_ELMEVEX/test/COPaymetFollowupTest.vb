' Customer Outstanding For Payment Followup (Reports > Sales) opens FormCOPaymetFollowup (Tag R): Load lists the owed
' bills due for a call on the date (never followed up, or the next call of the latest note due); Print hands them to
' the report viewer; a bill whose next call is later is left out.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class COPaymetFollowupTest

    <Test>
    Public Sub BillsDueForACallListedAndPrinted()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                Dim Id = DCReportBillWiseTest.Bill(N, 36)
                Rows("insert into ELMEVEX_Sales_FollowUp (FollowUp_Id,Sales_Bill_Id,Customer_Id,Company_Id,FollowUp_Date,Next_FollowUp_Date,Remarks) select isnull(max(FollowUp_Id),0)+1," & Id &
                     ",0,1,current_date-1,current_date,'call back' from ELMEVEX_Sales_FollowUp returning FollowUp_Id")
                LogIn()
                Dim Form = DCReportBillWiseTest.Open(Of FormCOPaymetFollowup)(frmLogin.FMain.MenuItemCustomerOutstandingForPaymentFollowup, "OB Customer " & N)
                Assert.That(Form.Tag, [Is].EqualTo("R"))
                DCReportBillWiseTest.Press(Form, "Buttonload")
                Assert.That(Messages, [Is].Empty)
                Assert.That(DCReportBillWiseTest.Grid(Form, "GridDetails", 1, 4, 5, 6, 7, 8), [Is].EqualTo("OB Customer " & N & ",236.00,200.00,0,call back," & LedgerReportTest.Day(0)))
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(DCReportBillWiseTest.Printed("Customer_Name", "Balance"), [Is].EqualTo("OB Customer " & N & ",200.0000"), "printed")
                Form.DateTimePickerToDate.Value = Today.AddDays(-1)
                DCReportBillWiseTest.Press(Form, "Buttonload")
                Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "the next call is not due yet")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
