' The accounts credit note job: Accounts > Credit Note (A) opens FormPayment; an amount credited to a customer against
' his sales bill is saved through CreditNoteSave (the bill's balance falls, the customer is credited and the bill's sales
' ledger debited), found again through ELMEVEX_CreditNoteHelp and deleted; an amount above the bill's balance is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CreditNoteATest

    ''' <summary>The text of a grid cell.</summary>
    Friend Shared Function Cell(ByVal Grid As AxFPSpreadADO.AxfpSpread, ByVal Col As Integer, ByVal Row As Integer) As String
        ' Text returns the selected cell, so the cell is selected first. This leaves the grid's
        ' current row and col moved to that cell.
        Grid.Row = Row : Grid.Col = Col
        Return Grid.Text
    End Function

    <Test>
    Public Sub CreditNoteSavedPostedFoundRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "CNA " & Now.Ticks
        Dim Cust = ReceiptTest.NewLedger(Name), Sales = ReceiptTest.NewLedger("CNA Sales " & Now.Ticks)
        ' The bill is for 1000, and its AccLedgerId is the test's sales ledger, the one the note's
        ' posting debits. Its id is max+1, or 1 on an empty table.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount,AccLedgerId) select coalesce(max(Sales_Bill_Id),0)+1,78,current_date," &
                        gblCompId & "," & Cust & ",1000," & Sales & " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")

        Answering(Sub() frmLogin.FMain.MenuItemCreditNote.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPayment).Single()
        ClickToolbar(Form, "Add")
        ReceiptTest.EnterLedger(Form.TextBoxLedger, Name)
        ' Bills lists the customer's open bills; a new customer has only this one, hence MaxRows
        ' 1.
        Answering(Sub() Form.ButtonBills.PerformClick())
        Assert.That(Form.GrdDetails.MaxRows, [Is].EqualTo(1), "the customer's open bill listed")
        ' Col 4 takes the amount; 1500 exceeds the bill's 1000 balance, so the save is refused.
        Form.GrdDetails.SetText(4, 1, "1500")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Amount should not exceed the Balance;"))
        ' Col 5 holds the narration, which the stored detail row must carry back.
        Form.GrdDetails.SetText(4, 1, "300") : Form.GrdDetails.SetText(5, 1, "rate difference")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Rows("select H.Credit_Note_Id,H.Credit_Note_No,H.Customer_Id,D.Credit_Note_Amount,D.Narration from ELMEVEX_CREDIT_NOTE_HEADER H join ELMEVEX_CREDIT_NOTE_DETAIL D on D.Credit_Note_Id=H.Credit_Note_Id where D.Sales_Bill_Id=" & Bill)
        ' The pattern accepts any id, a note number from 1 up with no leading zero, and 300 with
        ' any trailing zeros.
        Assert.That(Stored, Does.Match("^\d+,[1-9]\d*," & Cust & ",300\.0*,rate difference$"))
        Assert.That(Val(Rows("select Update_Credit_Note_Amount from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill)), [Is].EqualTo(300), "the bill's balance falls")
        ' Ordering by Debit puts the customer (credit 300, so -300) before the sales ledger (debit
        ' 300).
        Dim Posted = Function() Rows("select LedgerId,Debit-Credit from ELMEVEX_Acc_Posting where VoucherType='CNA' and LedgerId in (" & Cust & "," & Sales & ") order by Debit")
        Assert.That(Posted(), [Is].EqualTo(Cust & ",-300.0000;" & Sales & ",300.0000"), "the customer credited, the sales ledger debited")

        ' The second field of Stored is the note number. Typing it in and pressing Help loads the
        ' saved note.
        Form.TextBoxNoteNo.Text = Stored.Split(","c)(1)
        ClickToolbar(Form, "Help")
        Assert.That(Form.TextBoxLedger.Text & "," & Cell(Form.GrdDetails, 4, 1), [Is].EqualTo(Name & ",300.00"), "found again")
        Assert.That(PrintedRows(Form, "CreditNotePrint_USP_CreditNote_Detail_RdlcPrint", "Sales_Bill_Id", "Credit_Note_Amount"), [Is].EqualTo(Bill & ",300.0000"), "printed")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Val(Rows("select Update_Credit_Note_Amount from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill)), [Is].EqualTo(0))
        ' Both queries are joined into one string, so one Empty check covers the postings and the
        ' header together.
        Assert.That(Posted() & Rows("select 1 from ELMEVEX_CREDIT_NOTE_HEADER where Credit_Note_Id=" & Stored.Split(","c)(0)), [Is].Empty, "gone with its postings")
        Form.Dispose()
        ' The bill and both ledgers are removed only after the note that referred to them has been
        ' deleted.
        Rows("delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Cust & "," & Sales & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
