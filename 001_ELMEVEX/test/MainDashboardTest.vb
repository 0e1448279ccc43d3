' Dashboard > Main Dashboard (MenuName MnuTest) opens MainDashboard, the dashboard screen: the month's invoices (count and
' value) and the open receivable count the bills saved this month.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MainDashboardTest

    <Test>
    Public Sub MonthInvoicesAndReceivableCounted()
        ClientSession.InMessageLoop(AddressOf DashboardJob)
    End Sub

    ''' <summary>The dashboard opened from its menu item: invoice count, invoice value and receivable, as numbers.</summary>
    Private Shared Function Figures() As Double()
        frmLogin.FMain.MnuMainDashboad.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of MainDashboard).Single()
        Dim Shown = {"LabelSICount", "LabelSIAmount", "LblPendingSales"}.Select(Function(n) Form.Controls.Find(n, True).Single().Text).ToArray()
        Form.Dispose()
        Assert.That(Shown(0), Does.StartWith("Invoice Raised : "))
        Return Shown.Select(Function(t) Val(t.Substring(t.IndexOf(":") + 1))).ToArray()
    End Function

    Private Shared Sub DashboardJob()
        LogIn()
        Dim Name = "MDB " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name)
        Dim Before = Figures()
        CustomSalesPrintTest.Bill(A, "0", 0, 2, 100)
        CustomSalesPrintTest.Bill(A, "0", 0, 3, 200)
        Dim After = Figures()
        Assert.That(Enumerable.Range(0, 3).Select(Function(i) After(i) - Before(i)), [Is].EqualTo({2, 944, 944}), "two bills of 236 and 708")
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id in (select Sales_Bill_Id from ELMEVEX_Sales_Bill_Header where Customer_Id=" & A & ") returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Customer_Id=" & A & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & A & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
