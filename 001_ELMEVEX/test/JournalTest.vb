' The journal job: Accounts > Journal Voucher opens FormJournal; two ledger lines, one debited and one credited, are
' saved through JournalSave only when they balance (a line without a ledger and unequal totals are refused), post to
' the books (View_Acc_Ledger), are found again through the journal help, edited and deleted with their postings.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the journal screen through its toolbar, then checks the database postings behind each
''' save and delete.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class JournalTest

    ''' <summary>Types Text into a grid's ledger cell and presses Enter there, as the user picks a ledger.</summary>
    Friend Shared Sub EnterLedger(ByVal Grid As AxFPUSpreadADO.AxfpSpread, ByVal Col As Integer, ByVal Row As Integer, ByVal Text As String)
        Grid.SetText(Col, Row, Text)
        Grid.SetActiveCell(Col, Row)
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {New KeyEventArgs(Keys.Enter)}))
        Assert.That(Messages, [Is].Empty, "the ledger found")
    End Sub

    <Test>
    Public Sub BalancedJournalSavedFoundAgainUnbalancedRefused()
        ClientSession.InMessageLoop(AddressOf JournalJob)
    End Sub

    Private Shared Sub JournalJob()
        LogIn()
        Dim A = "JA " & Now.Ticks, B = "JB " & Now.Ticks
        Dim IdA = ReceiptTest.NewLedger(A), IdB = ReceiptTest.NewLedger(B)
        Answering(Sub() frmLogin.FMain.MenuItemJournal.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormJournal).Single()
        ClickToolbar(Form, "Add")
        EnterLedger(Form.GridDetails, 3, 1, A)
        ' Column 7 takes the debit and column 8 the credit. Row 2 gets an amount but no ledger
        ' yet, which gives the first refusal.
        Form.GridDetails.SetText(7, 1, "500") : Form.GridDetails.SetText(8, 2, "500")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Ledger in Row 2;"))
        EnterLedger(Form.GridDetails, 3, 2, B)
        ' A credit of 400 against a debit of 500 fails the balance check.
        Form.GridDetails.SetText(8, 2, "400")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Debit and Credit Amounts are not Equal;"))
        Form.GridDetails.SetText(8, 2, "500")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The lambda re-runs the query at each call. Ordering by Debit puts B (debit 0, giving
        ' -500) before A (500).
        Dim Posted = Function() Rows("select LedgerId,Debit-Credit from View_Acc_Ledger where VoucherType='JV' and LedgerId in (" & IdA & "," & IdB & ") order by Debit")
        Assert.That(Posted(), [Is].EqualTo(IdB & ",-500.0000;" & IdA & ",500.0000"), "A debited, B credited")
        ' The voucher number is found through A's detail line, because it is the only journal that
        ' ledger has.
        Dim No = Rows("select JournalNo from tbl_Journal_Dtl D join tbl_Journal_Hdr H on H.JournalId=D.JournalId where D.LedgerId=" & IdA)

        ' Disposing and reopening gives a fresh screen, so the Help lookup below can only use what
        ' was saved.
        Form.Dispose()
        frmLogin.FMain.MenuItemJournal.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormJournal).Single()
        Form.txtVoucherNo.Text = No
        ClickToolbar(Form, "Help")
        ' Setting Row and Col on the spread makes Text read row 2's ledger cell.
        Form.GridDetails.Row = 2 : Form.GridDetails.Col = 3
        ' MaxRows of 2 shows exactly the two saved lines came back, with the totals filled from
        ' them.
        Assert.That(Form.GridDetails.MaxRows & "," & Form.GridDetails.Text & "," & Form.txtDebitAmt.Text & "," & Form.txtCreditAmt.Text, [Is].EqualTo("2," & B & ",500.00,500.00"), "found again")
        Assert.That(PrintedRows(Form, "Journal_Print_USP_Journal_Detail_RdlcPrint", "Ledger", "DebitAmount", "CreditAmount"), [Is].EqualTo(A & ",500.0000,0.0000;" & B & ",0.0000,500.0000"), "printed")
        ClickToolbar(Form, "Edit")
        ' Both sides move to 600 together, so the edited voucher still balances.
        Form.GridDetails.SetText(7, 1, "600") : Form.GridDetails.SetText(8, 2, "600")
        ClickToolbar(Form, "Save")
        ' Only the 600 rows are expected. Postings left over from the 500 save would show up as
        ' extra rows.
        Assert.That(Messages & Posted(), [Is].EqualTo("Record Saved;" & IdB & ",-600.0000;" & IdA & ",600.0000"), "edited")
        Form.txtVoucherNo.Text = No
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        ' The delete confirmation's text comes first, then the result.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Posted(), [Is].Empty, "the postings gone with the voucher")
        Form.Dispose()
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & IdA & "," & IdB & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
