' Accounts > Cash Flow / Fund Flow open ProFitNLoss (Tags "Cash Flow Report" / "Fund Flow Report"): OK lists, from
' USP_CashFlow, the money in and out of the cash/bank ledgers by the other ledger, between the opening (with the
' ledgers' opening balances, here dated on the range's first day) and closing balances; from USP_FundFlow, each
' account group's change as a source or an application of funds; both sides equal.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class FlowReportTest

    <Test>
    Public Sub CashAndFundFlowOfTheRange()
        ClientSession.InMessageLoop(AddressOf FlowJob)
    End Sub

    Private Shared Sub FlowJob()
        LogIn()
        ProfitLossTest.PostMay2001()
        ' The cash ledger opens with 2300 Dr on the first day of the range, as the ledger screen saves an opening balance.
        Rows("update ELMEVEX_CUSTOMER_MST set OpeningBal=2300,OpenBalType='Dr',OpeningDate='2001-05-01' where Customer_Id=" & ProfitLossTest.Cash & " returning Customer_Id")
        Try
            Dim Names = Rows("select string_agg(Customer_Name, ',' order by Customer_Id) from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & ProfitLossTest.Income & "," & ProfitLossTest.Expense & ")").Split(","c)
            Dim Cash = ProfitLossTest.Statement(frmLogin.FMain.MenuItemCashFlowReport)
            Assert.That(Cash, Does.StartWith("Opening Cash/Bank Balance,2300,0;").And.Contain(";" & Names(0) & ",800,0;").And.Contain(";" & Names(1) & ",0,300;").And.EndWith("Closing Cash/Bank Balance,0,2800"))
            Dim BankGroup = Rows("select GroupName from ELMEVEX_ACCGROUP_MST G join ELMEVEX_CUSTOMER_MST C on C.Group_Id=G.Group_Id where C.Customer_Id=" & ProfitLossTest.Cash)
            Dim Fund = ProfitLossTest.Statement(frmLogin.FMain.MenuItemFundFlowReport)
            Assert.That(Fund, Does.Contain(BankGroup & ",0,500").And.Contain("Profit and Loss A/c,500,0"))
            Dim Sides = Fund.Split(";"c).Select(Function(l) l.Split(","c))
            Assert.That(Sides.Sum(Function(c) CDec(c(1))), [Is].EqualTo(Sides.Sum(Function(c) CDec(c(2)))), "sources = applications")
        Finally
            TrialBalanceTest.CleanUp(ProfitLossTest.Jv, ProfitLossTest.Cash & "," & ProfitLossTest.Income & "," & ProfitLossTest.Expense)
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
