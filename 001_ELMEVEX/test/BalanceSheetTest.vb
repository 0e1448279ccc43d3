' Accounts > Balance Sheet opens BalanceSheetReport: View lists USP_BalanceSheet_Report's account groups (balances up
' to the To date of the postings, here one journal: a cash group's ledger debited, an income ledger credited) on the
' Liabilities / Assets sides with equal totals.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class BalanceSheetTest

    <Test>
    Public Sub GroupsBalanceAndPrint()
        ClientSession.InMessageLoop(AddressOf BalanceSheetJob)
    End Sub

    Private Shared Sub BalanceSheetJob()
        LogIn()
        Dim CashGroup = "Cash T" & Now.Ticks
        Dim Cash = TrialBalanceTest.LedgerIn("BSC " & Now.Ticks, CashGroup), Income = TrialBalanceTest.LedgerIn("BSI " & Now.Ticks, "Indirect Incomes " & Now.Ticks)
        Dim Jv = TrialBalanceTest.Post("2002-06-10", Cash, Income, 500)
        Try
            frmLogin.FMain.MnuBalanceSheet.PerformClick()
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of BalanceSheetReport).Single()
            Form.DTPFrom.Value = #6/1/2002#
            Form.DTPTo.Value = #6/30/2002#
            Answering(Sub() Form.BtnView.PerformClick())
            Assert.That(Messages, [Is].Empty)
            Dim Grid = Form.GridDetails, Sides As New List(Of String)
            For r = 1 To Grid.MaxRows
                For Each c In {1, 3}
                    Grid.Row = r : Grid.Col = c
                    Dim Name = Grid.Text
                    Grid.Col = c + 1
                    If Name <> "" Then Sides.Add(c & ":" & Name & "=" & Grid.Text)
                Next
            Next
            Assert.That(Sides, Has.Member("3:" & CashGroup & "=500.00"), "the cash group on the assets side")
            Assert.That(Sides.Where(Function(s) s.StartsWith("1:Profit and Loss A/c=")).Count, [Is].EqualTo(1), "the income as profit")
            Assert.That(Form.TxtLiaAmt.Text, [Is].EqualTo(Form.txtAssetAmt.Text), "both sides total the same")
            Form.Dispose()
        Finally
            TrialBalanceTest.CleanUp(Jv, Cash & "," & Income)
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
