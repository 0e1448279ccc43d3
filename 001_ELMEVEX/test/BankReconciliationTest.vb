' The bank reconciliation job: Accounts > Bank Reconciliation opens FormBankRecons; a bank ledger's receipts and payments
' not yet cleared are listed with their cheques, the bank dates entered are stored through BankReconcliationUpdate and
' those vouchers leave the list; a bank date before the voucher's date is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class BankReconciliationTest

    <Test>
    Public Sub BankDatesStoredListShrinksRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Bank = "BR Bank " & Now.Ticks
        ' The bank and the customer are both created as ledgers, and the cleanup deletes both from
        ' ELMEVEX_CUSTOMER_MST.
        Dim BankId = ReceiptTest.NewLedger(Bank), Cust = ReceiptTest.NewLedger("BR Cust " & Now.Ticks)
        ' Two cheques received into the bank and one paid from it today, as the receipt and payment screens store them.
        Dim Receipt = Function(Amount As Integer, Cheque As String) Rows("insert into ELMEVEX_PAYMENT_RECEIPT_HEADER (Payment_Receipt_Id,Payment_Receipt_Date,Company_Id,Branch_Id,Mode_Of_Payment,Payment_Receipt_Amount,Mode_Of_Payment_No,Mode_Of_Payment_Date,Deposit_Bank_Id)" &
            " select coalesce(max(Payment_Receipt_Id),0)+1,current_date," & gblCompId & "," & gblBranchId & ",'Cheque'," & Amount & ",'" & Cheque & "',current_date," & BankId & " from ELMEVEX_PAYMENT_RECEIPT_HEADER returning Payment_Receipt_Id")
        ' Each insert takes the current max id plus one, so the two calls must run one after the
        ' other; R1 and R2 hold the returned ids.
        Dim R1 = Receipt(500, "BRC1"), R2 = Receipt(700, "BRC2")
        ' Detail rows tie each receipt to the customer for its full amount.
        Rows("insert into ELMEVEX_Payment_Receipt_Detail (Payment_Receipt_Id,LedgerId,Bill_Amount_Paid) values (" & R1 & "," & Cust & ",500),(" & R2 & "," & Cust & ",700) returning Payment_Receipt_Id")
        ' The payment is stored in the bill payment header against the same bank, dated today.
        Dim P1 = Rows("insert into ELMEVEX_Bill_Payment_Header (Bill_Payment_Id,Bill_Payment_Date,Supplier_Id,Company_Id,Branch_Id,Mode_Of_Payment,Bill_Payment_Amount,Mode_Of_Payment_No,Mode_Of_Payment_Date,BankId)" &
            " select coalesce(max(Bill_Payment_Id),0)+1,current_date," & Cust & "," & gblCompId & "," & gblBranchId & ",'Cheque',300,'BRP1',current_date," & BankId & " from ELMEVEX_Bill_Payment_Header returning Bill_Payment_Id")

        ' Messages must be empty after this click, which shows that the screen opened without an
        ' error.
        Answering(Sub() frmLogin.FMain.MenuItemBankReconsciliation.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormBankRecons).Single()
        ReceiptTest.EnterLedger(Form.TextBoxBank, Bank)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' Listed reads the cheque number in column 5 of every grid row and sorts it, so the
        ' assertions do not depend on grid order.
        Dim Listed = Function() String.Join(";", Enumerable.Range(1, Form.GrdDetails.MaxRows).Select(Function(r) CreditNoteATest.Cell(Form.GrdDetails, 5, r)).OrderBy(Function(c) c))
        Assert.That(Listed(), [Is].EqualTo("BRC1;BRC2;BRP1"), "the bank's cheques listed")
        ' RowOf returns the first row holding the cheque; First throws if the cheque is not
        ' listed.
        Dim RowOf = Function(Cheque As String) Enumerable.Range(1, Form.GrdDetails.MaxRows).First(Function(r) CreditNoteATest.Cell(Form.GrdDetails, 5, r) = Cheque)
        ' Column 9 holds the bank date. Yesterday falls before the voucher date (current_date), so
        ' the update must be refused.
        Form.GrdDetails.SetText(9, RowOf("BRC1"), Format(Today.AddDays(-1), "dd/MM/yyyy"))
        Answering(Sub() Form.ButtonUpdate.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Bank Date should not be less than the Voucher Date;"))
        ' A bank date of today equals the voucher date and is accepted. BRC2 is left without a
        ' date and stays unreconciled.
        Form.GrdDetails.SetText(9, RowOf("BRC1"), Format(Today, "dd/MM/yyyy"))
        Form.GrdDetails.SetText(9, RowOf("BRP1"), Format(Today, "dd/MM/yyyy"))
        Answering(Sub() Form.ButtonUpdate.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Listed(), [Is].EqualTo("BRC2"), "the unreconciled list shrinks")
        ' R2's Bank_Date stays null, so its comparison comes back empty. With R1=10 and R2=11 the
        ' expected text is "10,true;11,;true".
        Assert.That(Rows("select Payment_Receipt_Id,Bank_Date::date=current_date from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id in (" & R1 & "," & R2 & ") order by 1") & ";" &
                    Rows("select Bank_Date::date=current_date from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id=" & P1), [Is].EqualTo(R1 & ",true;" & R2 & ",;true"), "bank dates stored")
        Form.Dispose()
        ' The detail rows are deleted before their receipt headers.
        Rows("delete from ELMEVEX_Payment_Receipt_Detail where Payment_Receipt_Id in (" & R1 & "," & R2 & ") returning Payment_Receipt_Id")
        Rows("delete from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id in (" & R1 & "," & R2 & ") returning Payment_Receipt_Id")
        Rows("delete from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id=" & P1 & " returning Bill_Payment_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & BankId & "," & Cust & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
