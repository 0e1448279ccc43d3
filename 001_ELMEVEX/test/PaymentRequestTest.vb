' The payment request job: Accounts > Payment Request opens FormPaymentRequest, which saves a request to pay a
' supplier's purchase bill through PaymentReqSave into Elmevex_PaymentReq_Header / _Detail and finds it again
' through ELMEVEX_AccountPaymentHelp, edits and deletes it; an amount above the bill's balance is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PaymentRequestTest

    <Test>
    Public Sub RequestSavedFoundRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "PR Supplier " & Now.Ticks
        ' Unlike ReceiptTest.NewLedger, this helper takes a second argument, which is passed here
        ' as an empty string.
        Dim SupplierId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' A purchase bill of 1000 not yet paid, as the purchase invoice screen stores it.
        Dim PurId = Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,PurInvNo,Supplier_Id,Company_Id,Branch_Id,Net_Amount,NetAmt,EXCHANGE_RATE)" &
                         " select coalesce(max(PurId),0)+1,'PR1',current_date,'PRINV'," & SupplierId & "," & gblCompId & "," & gblBranchId & ",1000,1000,1 from Elmevex_PurchaseBill_Hdr returning PurId")

        frmLogin.FMain.MenuItemPaymentRequest.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentRequest).Single()
        ' Searches nested controls by name and takes the first match. It throws if no control has
        ' that name.
        Dim Find As Func(Of String, Control) = Function(n) Form.Controls.Find(n, True).First()
        Dim Ledger = CType(Find("TextBoxLedger"), TextBox), Grid = CType(Find("GrdDetails"), AxFPSpreadADO.AxfpSpread)
        ' Control.OnKeyDown is protected, so reflection calls it the way a real F2 key press
        ' would. That raises the box's KeyDown handlers.
        Dim F2 = Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ledger, {New KeyEventArgs(Keys.F2)})

        ClickToolbar(Form, "Add")
        Ledger.Text = Name
        Answering(F2)
        Answering(Sub() CType(Find("ButtonBills"), Button).PerformClick())
        Assert.That(Grid.MaxRows, [Is].EqualTo(1), "the ledger's bill listed")
        ' In this grid, column 5 holds the bill's balance and column 6 the amount requested.
        Grid.Row = 1 : Grid.Col = 5
        Assert.That(Val(Grid.Text), [Is].EqualTo(1000), "its balance")
        ' 1500 is more than the balance of 1000, so the save must be refused and nothing stored.
        Grid.Col = 6 : Grid.Text = "1500"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Amount should not exceed the Balance;"))
        Grid.Row = 1 : Grid.Col = 6 : Grid.Text = "400"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Rows joins columns with "," and rows with ";", so exactly one request line gives one
        ' comma list.
        Dim Stored = Rows("select H.PaymentReq_Id,H.PaymentReq_NO,H.Approve,D.Ledger_Id,D.BillNo,D.Req_Amount from Elmevex_PaymentReq_Header H join Elmevex_PaymentReq_Detail D on D.PaymentReq_Id=H.PaymentReq_Id where D.BillNo=" & PurId)
        ' The pattern is: any id, a request number other than zero, Approve still N, the supplier,
        ' the bill, and 400 with any number of trailing zeros.
        Assert.That(Stored, Does.Match("^\d+,[1-9]\d*,N," & SupplierId & "," & PurId & ",400\.0*$"), "one request line of 400, numbered")

        ' The ledger name is typed again so that Help searches for this supplier's request.
        Ledger.Text = Name
        ClickToolbar(Form, "Help")
        ' Field 1 of Stored is PaymentReq_NO, which Help must load back into the request-number
        ' box.
        Assert.That(CType(Find("TextBoxReqNo"), TextBox).Text, [Is].EqualTo(Stored.Split(","c)(1)), "found again")
        Grid.Row = 1 : Grid.Col = 6
        Assert.That(Val(Grid.Text), [Is].EqualTo(400))
        Assert.That(PrintedRows(Form, "PaymentReq_Print_USP_PaymentReq_Detail_RdlcPrint", "Req_Amount"), [Is].EqualTo("400.0000"), "printed")

        ClickToolbar(Form, "Edit")
        Grid.Row = 1 : Grid.Col = 6 : Grid.Text = "300"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Kept as a query string so it can be run again after the edit and after the delete.
        Dim Line = "select D.Req_Amount from Elmevex_PaymentReq_Detail D where D.PaymentReq_Id=" & Stored.Split(","c)(0)
        Assert.That(Val(Rows(Line)), [Is].EqualTo(300), "the line replaced, not added")
        Ledger.Text = Name
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Both results are concatenated, so an empty string means the detail line and the header
        ' are both gone.
        Assert.That(Rows(Line) & Rows("select 1 from Elmevex_PaymentReq_Header where PaymentReq_Id=" & Stored.Split(","c)(0)), [Is].Empty)

        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & PurId)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & SupplierId)
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>A bill partly paid through Accounts > Payment is listed with what is left of it, and no more is requested.</summary>
    <Test>
    Public Sub PaidBillListedWithItsBalance()
        ClientSession.InMessageLoop(AddressOf PaidJob)
    End Sub

    Private Shared Sub PaidJob()
        LogIn()
        Dim N = CStr(Now.Ticks), Name = "PB Supplier " & N, Bank = "PRB " & N
        ' The supplier name built above is what EnterLedger types for the bill that SavedBill
        ' stores with "10".
        Dim PurId = PurchaseBillTest.SavedBill(N, "10"), BankId = ReceiptTest.NewLedger(Bank)
        Answering(Sub() frmLogin.FMain.MenuItemAccPayment.PerformClick())
        Dim Pay = frmLogin.FMain.MdiChildren.OfType(Of FormPayment_Acc).Single()
        ClickToolbar(Pay, "Add")
        ReceiptTest.EnterLedger(Pay.txtLedger, Name)
        ReceiptTest.EnterLedger(Pay.TextBoxBank, Bank)
        ' Column 10 of row 1 takes the amount paid against the listed bill.
        Pay.GridDetails.SetText(10, 1, "400")
        ClickToolbar(Pay, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Pay.Dispose()

        frmLogin.FMain.MenuItemPaymentRequest.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentRequest).Single()
        Dim Find As Func(Of String, Control) = Function(c) Form.Controls.Find(c, True).First()
        Dim Ledger = CType(Find("TextBoxLedger"), TextBox), Grid = CType(Find("GrdDetails"), AxFPSpreadADO.AxfpSpread)
        ClickToolbar(Form, "Add")
        Ledger.Text = Name
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ledger, {New KeyEventArgs(Keys.F2)}))
        Answering(Sub() CType(Find("ButtonBills"), Button).PerformClick())
        Grid.Row = 1 : Grid.Col = 5
        ' The bill is 10 x 80 = 800, plus 18% tax = 944. Less the 400 already paid, that leaves
        ' 544 on the single listed row.
        Assert.That(Grid.MaxRows & "," & Val(Grid.Text), [Is].EqualTo("1,544"), "10 x 80 with 18% tax is 944, less 400 paid")
        ' 600 is more than the 544 left, so the request must be refused.
        Grid.Col = 6 : Grid.Text = "600"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Amount should not exceed the Balance;"))
        Form.Dispose()

        ' The header goes first because its subquery finds the header ids through the detail rows.
        ' Deleting the detail first would leave the header behind.
        Rows("delete from ELMEVEX_Bill_Payment_Header where Bill_Payment_Id in (select Bill_Payment_Id from ELMEVEX_Bill_Payment_Detail where PO_Receipt_Id=" & PurId & ") returning Bill_Payment_Id")
        Rows("delete from ELMEVEX_Bill_Payment_Detail where PO_Receipt_Id=" & PurId & " returning Bill_Payment_Id")
        Rows("delete from Elmevex_PurchaseBill_Dtl where PurId=" & PurId & " returning PurId")
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & PurId & " returning PurId")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
