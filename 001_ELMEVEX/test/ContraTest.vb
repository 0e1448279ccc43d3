' The contra job: Accounts > Contra opens FormContra; cash moved to a bank ledger is saved through ContraSave (the cash
' credited, the bank debited in View_Acc_Ledger), found again through the contra help and deleted; a line whose ledger
' is the cash/bank itself is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ContraTest

    <Test>
    Public Sub CashToBankSavedFoundAgainSameLedgerRefused()
        ClientSession.InMessageLoop(AddressOf ContraJob)
    End Sub

    Private Shared Sub ContraJob()
        LogIn()
        ' The Now.Ticks suffix gives both ledgers names of their own on each run, so a lookup by
        ' name finds only these two.
        Dim Cash = "CC " & Now.Ticks, Bank = "CB " & Now.Ticks
        Dim CashId = ReceiptTest.NewLedger(Cash), BankId = ReceiptTest.NewLedger(Bank)
        ' Answering wraps the click so that any message the menu raises is collected, and the
        ' empty Messages check below shows that none was.
        Answering(Sub() frmLogin.FMain.MnuContra.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormContra).Single()
        ClickToolbar(Form, "Add")
        ' The same cash ledger goes into both txtBank and the grid's first ledger cell (col 2, row
        ' 1), so the first Save must be refused by the same-ledger check.
        ReceiptTest.EnterLedger(Form.txtBank, Cash)
        JournalTest.EnterLedger(Form.GrdDtls, 2, 1, Cash)
        Form.GrdDtls.SetText(5, 1, "750")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Cash/Bank and Ledger should not be Same;"))
        ' Only the row's ledger changes to the bank; the 750 in col 5 stays, so the same entry now
        ' saves.
        JournalTest.EnterLedger(Form.GrdDtls, 2, 1, Bank)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Posted is a function so it can be run again after the delete. Ordering by Debit puts the
        ' cash row (0 debit, 750 credit, so -750) before the bank row (750 debit).
        Dim Posted = Function() Rows("select LedgerId,Debit-Credit from View_Acc_Ledger where VoucherType='CON' and LedgerId in (" & CashId & "," & BankId & ") order by Debit")
        Assert.That(Posted(), [Is].EqualTo(CashId & ",-750.0000;" & BankId & ",750.0000"), "the cash credited, the bank debited")
        ' The header's BankId holds the ledger typed into txtBank, which is the cash ledger here,
        ' so the voucher is found by CashId.
        Dim No = Rows("select ContraNo from tbl_Contra_Hdr where BankId=" & CashId)

        ' The window is closed and reopened so the voucher must be read back from the tables, not
        ' from the form's state.
        Form.Dispose()
        frmLogin.FMain.MnuContra.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormContra).Single()
        Form.txtVoucherNo.Text = No
        ClickToolbar(Form, "Help")
        ' Selecting row 1, col 2 makes GrdDtls.Text return that row's ledger name.
        Form.GrdDtls.Row = 1 : Form.GrdDtls.Col = 2
        Assert.That(Form.txtBank.Text & "," & Form.GrdDtls.Text & "," & Form.txtNetAmt.Text, [Is].EqualTo(Cash & "," & Bank & ",750.00"), "found again")
        Assert.That(PrintedRows(Form, "Contra_Print_USP_Contra_Detail_RdlcPrint", "Ledger", "Amount"), [Is].EqualTo(Bank & ",750.0000"), "printed")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Posted(), [Is].Empty, "the postings gone with the voucher")
        Form.Dispose()
        ' The ledgers are removed only after the voucher and its postings are gone.
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & CashId & "," & BankId & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
