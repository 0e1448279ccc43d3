' The account book job: Accounts > Account Book opens AccountsBookReport (LedgerReport with the ledger help kept to the
' cash and bank groups): a bank ledger picked, Show lists its postings of the date range with the running balance.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The forms and grids are driven on a single-threaded apartment thread.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class AccountBookTest

    <Test>
    Public Sub BankBookWithRunningBalance()
        ClientSession.InMessageLoop(AddressOf BookJob)
    End Sub

    Private Shared Sub BookJob()
        LogIn()
        ' The tick count makes every name unique to this run, so rows left by other runs never
        ' match.
        Dim Name = "AB " & Now.Ticks
        ' The group's name starts with "Bank Accounts", which places the new ledger among the bank
        ' groups the book's ledger help offers.
        Dim Group = Rows("insert into ELMEVEX_ACCGROUP_MST (Group_Id,GroupName,Active) select max(Group_Id)+1,'Bank Accounts " & Name & "','Y' from ELMEVEX_ACCGROUP_MST returning Group_Id")
        Dim Bank = ReceiptTest.NewLedger(Name), Party = ReceiptTest.NewLedger("P" & Name)
        Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=" & Group & " where Customer_Id=" & Bank & " returning Customer_Id")
        ' Seven days back, the range starts with an opening balance of 0.00. The postings then
        ' run: 350.00 debit gives 350.00 Dr, and 100.00 credit gives 350 - 100 = 250.00 Dr.
        LedgerReportTest.Post(Bank, 3, Bank, Party, 350)
        LedgerReportTest.Post(Bank, 1, Party, Bank, 100)
        frmLogin.FMain.MnuItemAccoutsBook.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of AccountsBookReport).Single()
        Form.DateTimePickerFromDate.Value = Today.AddDays(-7)
        ReceiptTest.EnterLedger(Form.TextBoxLedger, Name)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(LedgerReportTest.Shown(Form.GrdDtls), [Is].EqualTo(LedgerReportTest.Day(7) & ",,,Opening Balance,0.00,0.00,0.00 Dr;" &
                    LedgerReportTest.Day(3) & ",TST,V3,p3,350.00,0.00,350.00 Dr;" & LedgerReportTest.Day(1) & ",TST,V1,p1,0.00,100.00,250.00 Dr"))
        Form.Dispose()
        ' Cleanup runs in reverse order of creation: postings, then both ledgers, then the group.
        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & Bank & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Bank & "," & Party & ") returning Customer_Id")
        Rows("delete from ELMEVEX_ACCGROUP_MST where Group_Id=" & Group & " returning Group_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
