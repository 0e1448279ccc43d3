' The payment follow-up job: Sales > Payment FollowUp opens FormPaymentFollowUp, which lists a customer's unpaid
' invoices, saves a note on one through SalesFollowUpSave into ELMEVEX_Sales_FollowUp and lists the notes again.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PaymentFollowUpTest

    <Test>
    Public Sub NoteOnAnUnpaidInvoiceSavedListedEditedDeleted()
        ClientSession.InMessageLoop(AddressOf FollowUpJob)
    End Sub

    Private Shared Sub FollowUpJob()
        LogIn()
        Dim Name = "FollowUp Customer " & Now.Ticks
        ' The customer is inserted directly, its code taken from Now.Ticks, so the name typed
        ' later matches only this customer.
        Dim Cust = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Code,Customer_Name,Company_Id,Active) select coalesce(max(Customer_Id),0)+1,'" & Now.Ticks & "','" & Name & "'," & gblCompId & ",'Y' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        ' Two invoices: one paid in part (listed, balance 600), one paid in full (not listed).
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount,Update_Received_Amount) select coalesce(max(Sales_Bill_Id),0)+1,0,'2026-12-01'," & gblCompId & "," & Cust & ",1000,400 from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' The second invoice has 500 of 500 received, so it must stay off the unpaid list; its id
        ' is not kept, and the cleanup deletes both invoices by customer.
        Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Company_Id,Customer_Id,Net_Amount,Update_Received_Amount) select coalesce(max(Sales_Bill_Id),0)+1,0,'2026-12-02'," & gblCompId & "," & Cust & ",500,500 from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' Stored gives the bill id, the follow-up date, the next date and the remarks,
        ' comma-joined, or nothing once the note is deleted.
        Dim Stored = Function() Rows("select Sales_Bill_Id,to_char(FollowUp_Date,'YYYY-MM-DD'),to_char(Next_FollowUp_Date,'YYYY-MM-DD'),Remarks from ELMEVEX_Sales_FollowUp where Customer_Id=" & Cust)

        frmLogin.FMain.MenuItemFormPaymentFollowUp.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentFollowUp).Single()
        ClickToolbar(Form, "Add")
        ' Save straight after Add, with no customer chosen, must be refused; Mode then leaves that
        ' state.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Customer;"))
        ClickToolbar(Form, "Mode")

        Form.TextBoxCustomer.Text = Name
        ClickToolbar(Form, "Help")
        ' Only the first invoice is listed, because the second has nothing left to pay.
        Assert.That(Form.GridBills.Rows.Count, [Is].EqualTo(1), "only the unpaid invoice")
        ' Its balance is the net amount minus the amount received: 1000 - 400 = 600.
        Assert.That(Val(Form.GridBills.Rows(0).Cells("Balance").Value), [Is].EqualTo(600))
        ClickToolbar(Form, "Add")
        ' A customer is chosen now, so the refusal moves on to the empty remarks.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Remarks;"))
        Form.DateTimePickerFollowUpDate.Value = #12/15/2026#
        Form.DateTimePickerNextDate.Value = #12/22/2026#
        Form.TextBoxRemarks.Text = "Promised to pay next week"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The stored note belongs to the part-paid invoice, Bill, with the two dates set on the
        ' pickers.
        Assert.That(Stored(), [Is].EqualTo(Bill & ",2026-12-15,2026-12-22,Promised to pay next week"))

        ' The form is closed and opened again, so the note is found from the table and not from
        ' the open screen.
        Form.Dispose()
        frmLogin.FMain.MenuItemFormPaymentFollowUp.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentFollowUp).Single()
        Form.TextBoxCustomer.Text = Name
        ClickToolbar(Form, "Help")
        Assert.That(Form.GridFollowUp.Rows.Count, [Is].EqualTo(1), "the note listed again")
        ' The protected OnCellDoubleClick is invoked for cell (0, 0), as a double-click on the
        ' first note would, which loads it into the fields.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.GridFollowUp, {New DataGridViewCellEventArgs(0, 0)})
        Assert.That(Form.TextBoxRemarks.Text, [Is].EqualTo("Promised to pay next week"))
        ClickToolbar(Form, "Edit")
        ' The new remarks hold a comma; Stored joins columns with commas, so the expected line
        ' simply ends with the whole text.
        Form.TextBoxRemarks.Text = "Paid 300, rest on the 22nd"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo(Bill & ",2026-12-15,2026-12-22,Paid 300, rest on the 22nd"))

        ' The note is loaded again by the same double-click so that Delete acts on it.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.GridFollowUp, {New DataGridViewCellEventArgs(0, 0)})
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Stored(), [Is].Empty)
        ' Both invoices go by customer id, then the customer.
        Rows("delete from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Cust & " returning Customer_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Cust & " returning Customer_Id")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
