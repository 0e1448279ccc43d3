' The ledger balance detail job: Accounts > Ledger Balance Detail opens FormLineReport (Tag All): a ledger picked,
' Show Report lists its postings of the date range (USP_Customer_Accounts over View_Acc_Ledger) with the running
' balance, and fills the opening, total and closing boxes.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Checks the ledger balance detail screen against the same three postings the ledger report test
''' uses.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class LineReportTest

    <Test>
    Public Sub LedgerBalanceDetail()
        ClientSession.InMessageLoop(AddressOf LineJob)
    End Sub

    Private Shared Sub LineJob()
        LogIn()
        Dim Name = "LB " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name), B = ReceiptTest.NewLedger("O" & Name)
        ' The ledger starts with an opening balance of 500 Dr.
        Rows("update ELMEVEX_CUSTOMER_MST set OpeningBal=500,OpenBalType='Dr' where Customer_Id=" & A & " returning Customer_Id")
        ' Posted 20 days ago, before the From date, so it folds into the opening: 500+100=600 Dr.
        LedgerReportTest.Post(A, 20, A, B, 100)
        ' 5 days ago A is credited 900, and 2 days ago (next line) debited 200.
        LedgerReportTest.Post(A, 5, B, A, 900)
        LedgerReportTest.Post(A, 2, A, B, 200)
        frmLogin.FMain.MnuLineBalance.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormLineReport).Single()
        Assert.That(Form.Tag, [Is].EqualTo("All"))
        Form.DateTimePickerFromDate.Value = Today.AddDays(-10)
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Grid = Form.GrdDtls
        ' Only the two postings in range are grid rows. The opening shows only in its box.
        Assert.That(Grid.MaxRows, [Is].EqualTo(2))
        ' The spread is read by setting Row and Col, then Text, for columns 1 to 7 of each row.
        Dim Cells = String.Join(";", Enumerable.Range(1, 2).Select(Function(r) String.Join(",", Enumerable.Range(1, 7).Select(Function(c)
                                                                                                                               Grid.Row = r : Grid.Col = c
                                                                                                                               Return Grid.Text
                                                                                                                           End Function))))
        ' Running balance: 600-900=-300, shown as 300.00 Cr; then -300+200=-100, shown as 100.00
        ' Cr.
        Assert.That(Cells, [Is].EqualTo("V5," & LedgerReportTest.Day(5) & ",p5,TST,0.00,900.00,300.00 Cr;V2," & LedgerReportTest.Day(2) & ",p2,TST,200.00,0.00,100.00 Cr"))
        ' Controls.Find with True searches nested containers too, so Single fails if a box is
        ' missing or duplicated.
        Dim Box = Function(N As String) Form.Controls.Find(N, True).Single().Text
        ' Closing = 600+200-900 = -100, so the 100.00 lands in the credit closing box.
        Assert.That(Box("txtDebitOpngBal") & "|" & Box("TxtTotalDebit") & "|" & Box("TxttotalCredit") & "|" & Box("txtClosingCredit"), [Is].EqualTo("600.00|200.00|900.00|100.00"))
        Form.Dispose()
        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & A & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
