' Accounts > Profit & Loss opens ProFitNLoss (Tag "Profit Loss Report"): OK lists, from USP_ProfitNLoss, the income and
' expense ledgers' postings of the range (here an income of 800 and an expense of 300 through a cash ledger) and the
' net profit, in the viewer; a From date after the To date is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ProfitLossTest

    Friend Shared Cash, Income, Expense, Jv As String

    ''' <summary>Income 800 received in cash on 2001-05-05, an expense of 300 paid in cash on 2001-05-20.</summary>
    Friend Shared Sub PostMay2001()
        Cash = TrialBalanceTest.LedgerIn("PLC " & Now.Ticks, "Bank T" & Now.Ticks)
        Income = TrialBalanceTest.LedgerIn("PLI " & Now.Ticks, "Direct Incomes " & Now.Ticks)
        Expense = TrialBalanceTest.LedgerIn("PLE " & Now.Ticks, "Indirect Expenses " & Now.Ticks)
        Jv = TrialBalanceTest.Post("2001-05-05", Cash, Income, 800) & "," & TrialBalanceTest.Post("2001-05-20", Expense, Cash, 300)
    End Sub

    ''' <summary>Opens the menu item's screen, sets May 2001 and presses OK; returns the viewer's rows, cells joined by ",", rows by ";".</summary>
    Friend Shared Function Statement(ByVal Item As MenuItem) As String
        Item.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of ProFitNLoss).Single()
        Form.DateTimePickerFromDate.Value = #5/1/2001#
        Form.DateTimePickerToDate.Value = #5/31/2001#
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Viewer.Dispose()
        Form.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray.Select(Function(v) If(IsNumeric(v), CDec(v).ToString("0"), v.ToString())))))
    End Function

    <Test>
    Public Sub NetProfitOfTheRange()
        ClientSession.InMessageLoop(AddressOf ProfitLossJob)
    End Sub

    Private Shared Sub ProfitLossJob()
        LogIn()
        PostMay2001()
        Try
            Dim IncomeName = Rows("select Customer_Name from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Income)
            Dim ExpenseName = Rows("select Customer_Name from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Expense)
            Dim Lines = Statement(frmLogin.FMain.MnuAccProfitLossReport)
            Assert.That(Lines, Does.Contain("," & IncomeName & ",0,800").And.Contain("," & ExpenseName & ",300,0").And.EndWith(",Net Profit,500,0"))
            frmLogin.FMain.MnuAccProfitLossReport.PerformClick()
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of ProFitNLoss).Single()
            Form.DateTimePickerFromDate.Value = #6/1/2001#
            Form.DateTimePickerToDate.Value = #5/1/2001#
            Answering(Sub() Form.ButtonShowReport.PerformClick())
            Assert.That(Messages, [Is].EqualTo("From Date Should not be greater than To Date;"))
            Form.Dispose()
        Finally
            TrialBalanceTest.CleanUp(Jv, Cash & "," & Income & "," & Expense)
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
