' Item Wise Gross Profit Report (FormItemWiseGrossProfitReport, Tag "ItemWiseProfit") from its menu item: the test's own
' item, 2 sold at 100 that cost 80, printed with its gross profit of 40 (25 % on cost); a From date after the To date
' is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ItemWiseGrossProfitReportTest

    <Test>
    Public Sub GrossProfitOfTheItemSoldToday()
        ClientSession.InMessageLoop(AddressOf ItemJob)
    End Sub

    Private Shared Sub ItemJob()
        Dim N = CStr(Now.Ticks)
        SalesRegisterMonthWiseTest.Documents(N)
        LogIn()
        Dim Form = SalesRegisterMonthWiseTest.Open(Of FormItemWiseGrossProfitReport)(frmLogin.FMain.MenuItemItemGrossWiseProfitReport, N, "TextBoxItem", "PL Item ")
        Assert.That(Form.Tag, [Is].EqualTo("ItemWiseProfit"))
        SalesRegisterMonthWiseTest.Press(Form, "ButtonShowReport")
        Assert.That(Messages, [Is].Empty)
        Assert.That(SalesRegisterMonthWiseTest.Printed("", "ItemCode", "Quantity", "SalesAmt", "PurchaseAmt", "GrossProfit", "ProfitPer"),
                    [Is].EqualTo("PLI" & N & ",2.0000,200.0000,160.0000,40.0000,25.00"))
        SalesRegisterMonthWiseTest.CloseViewer()
        Form.DTPFrom.Value = Today.AddDays(1)
        SalesRegisterMonthWiseTest.Press(Form, "ButtonShowReport")
        Assert.That(Messages, [Is].EqualTo("From Date should not be greater than To Date;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
