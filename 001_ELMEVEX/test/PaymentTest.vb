' The payment job: Accounts > Payment opens FormPayment_Acc; money paid to a supplier is set against the supplier's
' open purchase bill and saved through BillPaymentSave (the bill's balance falls), found again through
' ELMEVEX_BillPaymentHelp and deleted (the balance comes back); a payment with no cash/bank ledger is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PaymentTest

    <Test>
    Public Sub PaymentAgainstBillSavedFoundAgainRefused()
        ClientSession.InMessageLoop(AddressOf PaymentJob)
    End Sub

    Private Shared Sub PaymentJob()
        LogIn()
        Dim Name = "PS " & Now.Ticks, Bank = "PK " & Now.Ticks
        Dim Supp = ReceiptTest.NewLedger(Name), BankId = ReceiptTest.NewLedger(Bank)
        ' Ticks Mod 100000 keeps the bill number short while still changing from run to run.
        Dim Bill = Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Supplier_Id,Company_Id,NetAmt,Net_Amount) select coalesce(max(PurId),0)+1,'PB" & Now.Ticks Mod 100000 & "',current_date," & Supp & "," & gblCompId & ",2500,2500 from Elmevex_PurchaseBill_Hdr returning PurId")
        ' Reads the balance again on every call, as NetAmt minus Update_Paid_Amt, so it shows what
        ' each save or delete did.
        Dim Balance = Function() Val(Rows("select NetAmt-Update_Paid_Amt from Elmevex_PurchaseBill_Hdr where PurId=" & Bill))

        Answering(Sub() frmLogin.FMain.MenuItemAccPayment.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPayment_Acc).Single()
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Form.txtLedger, Name)
        Assert.That(Form.GridDetails.MaxRows, [Is].EqualTo(1), "the supplier's open bill listed")
        ' Pays 1000 in column 10 against the one listed bill.
        Form.GridDetails.SetText(10, 1, "1000")
        ClickToolbar(Form, "Save")
        ' No cash or bank ledger has been chosen yet, so the first save is refused.
        Assert.That(Messages, [Is].EqualTo("Please Select the Cash/Bank Ledger;"))
        ReceiptTest.EnterLedger(Form.TextBoxBank, Bank)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' 2500 - 1000 leaves 1500 unpaid.
        Assert.That(Balance(), [Is].EqualTo(1500))
        ' Ordering by Debit puts the bank's credit row (debit 0) before the supplier's debit of
        ' 1000.
        Dim Posted = Function() Rows("select LedgerId,Debit-Credit from ELMEVEX_Acc_Posting where LedgerId in (" & Supp & "," & BankId & ") order by Debit")
        Assert.That(Posted(), [Is].EqualTo(BankId & ",-1000.0000;" & Supp & ",1000.0000"), "the supplier debited, the bank credited")
        Dim No = Rows("select Bill_Payment_No from ELMEVEX_Bill_Payment_Header H join ELMEVEX_Bill_Payment_Detail D on D.Bill_Payment_Id=H.Bill_Payment_Id where D.PO_Receipt_Id=" & Bill)

        ' The form is reopened so that Help has to load the payment from the store instead of
        ' reusing values still on screen.
        Form.Dispose()
        frmLogin.FMain.MenuItemAccPayment.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPayment_Acc).Single()
        Form.txtPaymentNo.Text = No
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty, "found again without an error box")
        Assert.That(Form.txtLedger.Text & "," & Form.TextBoxBank.Text & "," & Form.txtNetAmt.Text, [Is].EqualTo(Name & "," & Bank & ",1000.00"), "found again")
        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The report has more than one data source, so the one with the payment lines is picked by
        ' name.
        Assert.That(Val(Viewer.ReportViewer1.LocalReport.DataSources.Single(Function(d) d.Name = "Payment_Print_USP_Payment_Detail_RdlcPrint").Value.Rows(0)("Pay_Now")), [Is].EqualTo(Val(Form.txtNetAmt.Text)), "printed")
        Viewer.Dispose()
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Deleting the payment must bring the bill back to its full 2500.
        Assert.That(Balance(), [Is].EqualTo(2500))
        Assert.That(Posted(), [Is].Empty, "the postings gone with the payment")
        Form.Dispose()
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & Bill & " returning PurId")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Supp & "," & BankId & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
