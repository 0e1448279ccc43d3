' Customer Outstanding For Payment Details (Reports > Sales) opens FormCustomerOutstandingBalanceDetails: the customer
' picked lists its sales bills still owed with the totals; a customer who owes nothing gets "Records Not Found".
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CustomerOutstandingBalanceDetailsTest

    ''' <summary>
    ''' Picks the customer as a user would: the name goes into TextBoxNameCustomername, then Enter
    ''' is raised through the protected Control.OnKeyDown, which is reached by reflection with
    ''' NonPublic and Instance flags.
    ''' </summary>
    Private Shared Sub Pick(ByVal Form As Form, ByVal Customer As String)
        Dim Box = Form.Controls.Find("TextBoxNameCustomername", True).First()
        Box.Text = Customer
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)}))
    End Sub

    <Test>
    Public Sub OwedBillsOfTheCustomerListed()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                ' Two customers from DCReportBillWiseTest.Bill, each with a bill of net 236. This
                ' one has received 36, so 200 is still owed; the "P" one has received all 236 and
                ' owes nothing.
                DCReportBillWiseTest.Bill(N, 36)
                DCReportBillWiseTest.Bill("P" & N, 236)
                LogIn()
                Answering(AddressOf frmLogin.FMain.MenuItemCustomerOutstandingForPaymentDetails.PerformClick)
                Assert.That(Messages, [Is].Empty, "opens without an error")
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerOutstandingBalanceDetails).Single()
                Pick(Form, "OB Customer " & N)
                Assert.That(Messages, [Is].Empty)
                ' Row 1 of GridDetails holds the name, net 236.00, received 36.00, the balance 236
                ' - 36 = 200.00 and, last, the order reference PO plus N.
                Assert.That(DCReportBillWiseTest.Grid(Form, "GridDetails", 1, 6, 7, 8, 9, 10, 11), [Is].EqualTo("OB Customer " & N & ",236.00,36.00,200.00,0,0,PO" & N))
                Assert.That(Form.Controls.Find("TextBoxBal", True).First().Text, [Is].EqualTo("200.00"))
                ' The fully paid customer has no owed bill, so the pick ends in the not-found
                ' message instead of a row.
                Pick(Form, "OB Customer P" & N)
                Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a paid bill is not owed")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
