' Month Wise Profit & Loss (FormProfitLossMonthWise, Tag "Profit Loss MonthWise Report") and Customer Profit & Loss, which
' opens the same screen: the test's own customer printed with this month's sales (200) and their cost (160); its chart
' opens; no month chosen is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProfitLossMonthWiseTest

    <Test>
    Public Sub SalesAndCostOfTheCustomerByMonth()
        ClientSession.InMessageLoop(AddressOf MonthWiseJob)
    End Sub

    Private Shared Sub MonthWiseJob()
        Dim N = CStr(Now.Ticks)
        SalesRegisterMonthWiseTest.Documents(N)
        LogIn()
        Dim Mon = SalesRegisterMonthWiseTest.ThisMonth
        For Each Item In {frmLogin.FMain.MnuMonthwiseProfitLoss, frmLogin.FMain.MnuCustPrLs}
            Dim Form = SalesRegisterMonthWiseTest.Open(Of FormProfitLossMonthWise)(Item, N)
            Assert.That(Form.Tag, [Is].EqualTo("Profit Loss MonthWise Report"))
            SalesRegisterMonthWiseTest.Press(Form, "ButtonShowReport")
            Assert.That(Messages, [Is].Empty)
            Assert.That(SalesRegisterMonthWiseTest.Printed("", "Customer_Name", Mon & "S", Mon & "P"), [Is].EqualTo("PL Customer " & N & ",200.0000,160.0000"), "this month's sales and cost")
            SalesRegisterMonthWiseTest.CloseViewer()
            Form.Dispose()
        Next
        Dim Chart = SalesRegisterMonthWiseTest.Open(Of FormProfitLossMonthWise)(frmLogin.FMain.MnuMonthwiseProfitLoss, N)
        SalesRegisterMonthWiseTest.Press(Chart, "BtnChart")
        Assert.That(Messages, [Is].Empty)
        Application.OpenForms.OfType(Of FormBarChart).Single().Dispose()
        Chart.ComboBoxMonth.SelectedIndex = 0
        SalesRegisterMonthWiseTest.Press(Chart, "ButtonShowReport")
        Assert.That(Messages, [Is].EqualTo("Please select the month ;"))
        Chart.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
