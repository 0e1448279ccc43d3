' The accounts debit note job: Accounts > Debit Note (A) opens FormDebitNote; an amount debited to a supplier against
' his purchase bill is saved through DebitNoteSave (the bill's balance falls, the supplier is debited and the purchase
' ledger credited), found again through ELMEVEX_DebitNoteHelp and deleted; an amount above the bill's balance is refused.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment because the job drives WinForms forms.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DebitNoteATest

    <Test>
    Public Sub DebitNoteSavedPostedFoundRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "DNA " & Now.Ticks
        Dim Cust = ReceiptTest.NewLedger(Name)
        ' An open purchase bill of net 1000 at exchange rate 1, dated today, for the new ledger as
        ' supplier.
        Dim Bill = Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,PurInvNo,Supplier_Id,Company_Id,Branch_Id,Net_Amount,NetAmt,EXCHANGE_RATE)" &
                        " select coalesce(max(PurId),0)+1,'DNA1',current_date,'DNAINV'," & Cust & "," & gblCompId & "," & gblBranchId & ",1000,1000,1 from Elmevex_PurchaseBill_Hdr returning PurId")

        ' Opening the screen goes through Answering, so a message raised on open would show in
        ' Messages and fail the next check.
        Answering(Sub() frmLogin.FMain.MenuItemDebitNote.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDebitNote).Single()
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Form.TextBoxLedger, Name)
        Answering(Sub() Form.ButtonBills.PerformClick())
        ' Bills lists exactly one row: the one open bill of the new supplier.
        Assert.That(Form.GrdDetails.MaxRows, [Is].EqualTo(1), "the supplier's open bill listed")
        ' The amount goes in column 4 of row 1. 1500 is more than the bill's 1000, so Save is
        ' expected to refuse it.
        Form.GrdDetails.SetText(4, 1, "1500")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Amount should not exceed the Balance;"))
        ' 300 fits within the 1000 balance; column 5 carries the narration.
        Form.GrdDetails.SetText(4, 1, "300") : Form.GrdDetails.SetText(5, 1, "rate difference")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Rows("select H.Debit_Note_Id,H.Debit_Note_No,H.Supplier_Id,D.Debit_Note_Amount,D.Narration from ELMEVEX_DEBIT_NOTE_HEADER H join ELMEVEX_DEBIT_NOTE_DETAIL D on D.Debit_Note_Id=H.Debit_Note_Id where D.PurId=" & Bill)
        ' The note number must be non-zero, so the save assigns one, and the detail must carry the
        ' supplier, 300 and the narration.
        Assert.That(Stored, Does.Match("^\d+,[1-9]\d*," & Cust & ",300\.0*,rate difference$"))
        ' Update_Debit_Note_Amount holds the amount noted against the bill: 300 after the save.
        Assert.That(Val(Rows("select Update_Debit_Note_Amount from Elmevex_PurchaseBill_Hdr where PurId=" & Bill)), [Is].EqualTo(300), "the bill's balance falls")
        Dim NoteId = Rows("select Debit_Note_Id from ELMEVEX_DEBIT_NOTE_DETAIL where PurId=" & Bill)
        ' Ordering by Debit puts the credit row (Debit 0) first and the supplier's debit row
        ' second.
        Dim Posted = Function() Rows("select LedgerId,Debit,Credit from ELMEVEX_Acc_Posting where VoucherType='DNA' and VoucherId=" & Val(NoteId) & " order by Debit")
        ' The first row is any ledger credited 300; the second is the supplier debited 300.
        Assert.That(Posted(), Does.Match("^\d+,0\.0000,300\.0000;" & Cust & ",300\.0000,0\.0000$"), "the supplier debited, the purchase ledger credited")

        ' The note number is the second field of Stored; Help then looks the note up by it.
        Form.TextBoxNoteNo.Text = Stored.Split(","c)(1)
        ClickToolbar(Form, "Help")
        Assert.That(Form.TextBoxLedger.Text & "," & CreditNoteATest.Cell(Form.GrdDetails, 4, 1), [Is].EqualTo(Name & ",300.00"), "found again")
        ' Printing is expected to hand over one detail row: this bill with 300.
        Assert.That(PrintedRows(Form, "DebitNote_Print_USP_DebitNote_Detail_RdlcPrint", "PurId", "Debit_Note_Amount"), [Is].EqualTo(Bill & ",300.0000"), "printed")
        ClickToolbar(Form, "Delete")
        ' Delete asks for confirmation first, then reports the deletion.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Val(Rows("select Update_Debit_Note_Amount from Elmevex_PurchaseBill_Hdr where PurId=" & Bill)), [Is].EqualTo(0))
        ' The joined text is empty only if both the postings and the header are gone.
        Assert.That(Posted() & Rows("select 1 from ELMEVEX_DEBIT_NOTE_HEADER where Debit_Note_Id=" & Stored.Split(","c)(0)), [Is].Empty, "gone with its postings")
        Form.Dispose()
        ' The bill and supplier are removed after the form that used them is closed.
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & Bill & " returning PurId")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Cust & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
