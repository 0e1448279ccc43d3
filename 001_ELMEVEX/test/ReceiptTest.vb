' The receipt job: Accounts > Receipt opens FormPaymentReceipt_Acc; money received from a customer is set against the
' customer's open sales bill and saved through PaymentReceiptSave (the bill's balance falls), found again through
' ELMEVEX_PaymentReceiptHelp on the screen its right-click twin opens, and deleted (the balance comes back); a Pay Now above the bill's balance is refused.
Imports System.Reflection
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ReceiptTest

    ''' <summary>Types Text into a ledger box and presses Enter there, as the user picks a ledger.</summary>
    Friend Shared Sub EnterLedger(ByVal Box As TextBox, ByVal Text As String)
        Box.Text = Text
        ' OnKeyDown is protected, so Enter is raised through reflection; any box it shows means
        ' the ledger was not found, which the check below catches.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)}))
        Assert.That(Messages, [Is].Empty, "the ledger found")
    End Sub

    ''' <summary>A new ledger of this name; returns its id.</summary>
    Friend Shared Function NewLedger(ByVal Name As String) As String
        ' The ledger as the master leaves it: every text column at least "" (the ledger help reads them all).
        Return Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
                    " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
                    "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_code','" & Name & "','customer_name','" & Name & "','active','Y','company_id'," & gblCompId & ",'group_id',27))).* returning Customer_Id")
    End Function

    <Test>
    Public Sub ReceiptAgainstInvoiceSavedFoundAgainRefused()
        ClientSession.InMessageLoop(AddressOf ReceiptJob)
    End Sub

    Private Shared Sub ReceiptJob()
        LogIn()
        Dim Name = "RC " & Now.Ticks, Bank = "RB " & Now.Ticks
        Dim Cust = NewLedger(Name), BankId = NewLedger(Bank)
        ' A sales bill, number 77, for 1000 against the new customer: the open bill the receipt is
        ' set against.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount) select coalesce(max(Sales_Bill_Id),0)+1,77,current_date," & gblCompId & "," & Cust & ",1000 from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' Balance is Net_Amount minus Update_Received_Amount: 1000 before any receipt, 1000 - 400
        ' = 600 after the one below.
        Dim Balance = Function() Val(Rows("select Net_Amount-Update_Received_Amount from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill))

        ' The menu is clicked under Answering, so a box shown while the screen opens would appear
        ' in Messages.
        Answering(Sub() frmLogin.FMain.MenuItemPaymentReceipt.PerformClick())
        Assert.That(Messages, [Is].Empty, "the screen opened")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentReceipt_Acc).Single()
        ClickToolbar(Form, "Add")
        EnterLedger(Form.TextBoxBank, Bank)
        EnterLedger(Form.txtLedger, Name)
        Assert.That(Form.GridDetails.MaxRows, [Is].EqualTo(1), "the customer's open bill listed")
        ' Column 10 of row 1 is Pay Now; 1200 is above the bill's 1000 balance, so the save must
        ' be refused with a message naming the bill number.
        Form.GridDetails.SetText(10, 1, "1200")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Pay Now Amount Exceeds the Balance of Bill No " & Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill) & ";"))
        Form.GridDetails.SetText(10, 1, "400")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Balance(), [Is].EqualTo(600))
        ' Ordered by Debit, the customer's net of -400 (a credit) comes before the bank's +400.
        Dim Posted = Function() Rows("select LedgerId,Debit-Credit from ELMEVEX_Acc_Posting where LedgerId in (" & Cust & "," & BankId & ") order by Debit")
        Assert.That(Posted(), [Is].EqualTo(Cust & ",-400.0000;" & BankId & ",400.0000"), "the bank debited, the customer credited")
        ' The receipt number is found through its detail row, which points at this bill.
        Dim No = Rows("select Payment_Receipt_No from ELMEVEX_PAYMENT_RECEIPT_HEADER H join ELMEVEX_Payment_Receipt_Detail D on D.Payment_Receipt_Id=H.Payment_Receipt_Id where D.Sales_Bill_Id=" & Bill)

        Form.Dispose()
        ' The right-click twin menu opens the same form type, where the receipt is looked up
        ' again.
        frmLogin.FMain.Other_PaymentReceipt_ToolStripMenuItem.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentReceipt_Acc).Single()
        Form.txtReceiptNo.Text = No
        ClickToolbar(Form, "Help")
        Assert.That(Messages, [Is].Empty, "found again without an error box")
        Assert.That(Form.txtLedger.Text & "," & Form.TextBoxBank.Text & "," & Form.TextBoxPayNow.Text, [Is].EqualTo(Name & "," & Bank & ",400.00"), "found again")
        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The report's data source must carry, in its first row, the Pay Now amount the screen
        ' shows.
        Assert.That(Val(Viewer.ReportViewer1.LocalReport.DataSources.Single(Function(d) d.Name = "PaymentReceipt_Print_USP_PaymentReceipt_Detail_RdlcPrint").Value.Rows(0)("Pay_Now")), [Is].EqualTo(Val(Form.TextBoxPayNow.Text)), "printed")
        Viewer.Dispose()
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Deleting the receipt puts the bill's full 1000 back and removes both of its postings.
        Assert.That(Balance(), [Is].EqualTo(1000))
        Assert.That(Posted(), [Is].Empty, "the postings gone with the receipt")
        Form.Dispose()
        ' The bill is deleted before its customer and bank ledgers.
        Rows("delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Cust & "," & BankId & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
