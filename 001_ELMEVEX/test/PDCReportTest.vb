' The PDC status job: Accounts > PDC Status opens PDCReport; the post-dated cheques of receipts and payments due within
' the dates are listed with their status, a status changed is stored through PDCUpdate; a status other than Pending,
' Cleared or Bounced is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PDCReportTest

    <Test>
    Public Sub ChequesListedStatusStoredRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        ' The tick goes into the party name and both cheque numbers, so the rows found by cheque
        ' number belong to this run.
        Dim Tick = Now.Ticks.ToString
        Dim Cust = ReceiptTest.NewLedger("PDC Cust " & Tick)
        ' A post-dated cheque received and one paid, due in a few days.
        Dim R1 = Rows("insert into ELMEVEX_PAYMENT_RECEIPT_HEADER (Payment_Receipt_Id,Payment_Receipt_Date,Company_Id,Branch_Id,Mode_Of_Payment,Payment_Receipt_Amount,Mode_Of_Payment_No,Pdc,PdcDate)" &
            " select coalesce(max(Payment_Receipt_Id),0)+1,current_date," & gblCompId & "," & gblBranchId & ",'Cheque',450,'PDR" & Tick & "','Y',current_date+5 from ELMEVEX_PAYMENT_RECEIPT_HEADER returning Payment_Receipt_Id")
        ' The payment is due in 10 days for 250 and names the new ledger as its Supplier_Id, which
        ' supplies the party in its grid line. The receipt inserted above (due in 5 days, 450)
        ' names no party, so its expected line has an empty field there.
        Dim P1 = Rows("insert into ELMEVEX_Bill_Payment_Header (Bill_Payment_Id,Bill_Payment_Date,Supplier_Id,Company_Id,Branch_Id,Mode_Of_Payment,Bill_Payment_Amount,Mode_Of_Payment_No,PDC,PdcDate)" &
            " select coalesce(max(Bill_Payment_Id),0)+1,current_date," & Cust & "," & gblCompId & "," & gblBranchId & ",'Cheque',250,'PDP" & Tick & "','Y',current_date+10 from ELMEVEX_Bill_Payment_Header returning Bill_Payment_Id")

        ' The click is wrapped so any message raised on opening lands in Messages and fails the
        ' next assert.
        Answering(Sub() frmLogin.FMain.MenuItemPDCStatus.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of PDCReport).Single()
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' RowOf finds the row whose column 5 holds the cheque number; First throws if that cheque
        ' is not listed.
        Dim RowOf = Function(Cheque As String) Enumerable.Range(1, Form.GrdDetails.MaxRows).First(Function(r) CreditNoteATest.Cell(Form.GrdDetails, 5, r) = Cheque)
        ' Line joins columns 1 to 8 of the cheque's row, leaving out column 3: type, number,
        ' party, cheque, due date, amount, status.
        Dim Line = Function(Cheque As String) String.Join(",", Enumerable.Range(1, 8).Where(Function(c) c <> 3).Select(Function(c) CreditNoteATest.Cell(Form.GrdDetails, c, RowOf(Cheque))))
        ' The receipt's number is read back from its table; its due date is today plus 5 in
        ' dd/MM/yyyy, the amount shows two decimals, and the status is Pending before any update.
        Assert.That(Line("PDR" & Tick), [Is].EqualTo("Receipt," & Rows("select Payment_Receipt_No from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id=" & R1) & ",,PDR" & Tick & "," & Format(Today.AddDays(5), "dd/MM/yyyy") & ",450.00,Pending"))
        ' Only the start and the end of the payment line are checked; its number in between is not
        ' read back.
        Assert.That(Line("PDP" & Tick), Does.StartWith("Payment,").And.EndsWith("PDC Cust " & Tick & ",PDP" & Tick & "," & Format(Today.AddDays(10), "dd/MM/yyyy") & ",250.00,Pending"))
        ' Column 8 is the status; "Lost" is outside the three allowed values, so Update must
        ' refuse it.
        Form.GrdDetails.SetText(8, RowOf("PDP" & Tick), "Lost")
        Answering(Sub() Form.ButtonUpdate.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Status should be Pending, Cleared or Bounced;"))
        ' Lower-case "cleared" is accepted and read back as "Cleared" from the table and the grid,
        ' so the check ignores case and the stored text is normalised.
        Form.GrdDetails.SetText(8, RowOf("PDP" & Tick), "cleared")
        Answering(Sub() Form.ButtonUpdate.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The receipt stays Pending, so only the row whose status was changed is stored.
        Assert.That(Rows("select PDC_Status from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id=" & P1) & "," & Rows("select PDC_Status from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id=" & R1), [Is].EqualTo("Cleared,Pending"), "the status stored")
        Assert.That(CreditNoteATest.Cell(Form.GrdDetails, 8, RowOf("PDP" & Tick)), [Is].EqualTo("Cleared"), "listed again")
        Form.Dispose()
        ' Each row made by the test is removed by its id.
        Rows("delete from ELMEVEX_PAYMENT_RECEIPT_HEADER where Payment_Receipt_Id=" & R1 & " returning Payment_Receipt_Id")
        Rows("delete from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id=" & P1 & " returning Bill_Payment_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Cust & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
