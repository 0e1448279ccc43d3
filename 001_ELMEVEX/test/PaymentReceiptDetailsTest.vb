' Payment Receipt Details (right-click Reports and the toolbar's Report button; no main-menu item): both open what
' DisplayData's MenuItemPaymentReceiptDetail opens, FormDCReportBillWise (Tag PaymentReceiptDetails); Print (and Load)
' hands the customer's receipts of the dates to the viewer, each with the bills it was set against; none refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PaymentReceiptDetailsTest

    <Test>
    Public Sub ReceiptsWithTheirBillsPrintedNoneRefused()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "PRD " & Now.Ticks
        ' A second ledger, made the same way, stands as the bank the receipt is paid into.
        Dim Cust = ReceiptTest.NewLedger(Name), BankId = ReceiptTest.NewLedger("PRB " & Now.Ticks)
        ' The customer is moved into the Sundry Debtors group, read by name; if no group has that
        ' name, the subquery yields null and Group_Id becomes null.
        Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=(select Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors') where Customer_Id=" & Cust & " returning Customer_Id")
        ' Each call adds a bill of type 'R' for 1000, dated today, with the given number; its
        ' Fiscal_Year text takes Now.Ticks at the moment of the call.
        Dim Bill = Function(No As Integer) Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,Customer_Id,Net_Amount) select coalesce(max(Sales_Bill_Id),0)+1," & No &
                                                ",current_date,'R','PRD" & Now.Ticks & "'," & gblCompId & "," & Cust & ",1000 from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        Dim B1 = Bill(1), B2 = Bill(2)
        ' One receipt of today into the bank, set against both bills (300 + 200).
        Dim R = Rows("insert into ELMEVEX_PAYMENT_RECEIPT_HEADER (Payment_Receipt_Id,Payment_Receipt_Date,Company_Id,Branch_Id,Mode_Of_Payment,Payment_Receipt_Amount,Mode_Of_Payment_No,Deposit_Bank_Id,Type)" &
                     " select coalesce(max(Payment_Receipt_Id),0)+1,current_date," & gblCompId & "," & gblBranchId & ",'Cheque',500,'PRC1'," & BankId & ",'R' from ELMEVEX_PAYMENT_RECEIPT_HEADER returning Payment_Receipt_Id")
        ' Detail rows set 300 against B1 and 200 against B2, together the 500 of the receipt; bill
        ' numbers are copied from the bills themselves.
        Rows("insert into ELMEVEX_Payment_Receipt_Detail (Payment_Receipt_Id,LedgerId,Sales_Bill_Id,Sales_Bill_No,Bill_Amount_Paid) select " & R & "," & Cust & ",Sales_Bill_Id,Sales_Bill_No,case when Sales_Bill_Id=" & B1 & " then 300 else 200 end" &
             " from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id in (" & B1 & "," & B2 & ") returning Payment_Receipt_Id")
        ' Each bill's prefix (empty when null) is put before its number, and the two are joined in
        ' id order, B1 first, as the printed row is expected to hold them.
        Dim BillNos = Rows("select string_agg(isnull(Prefix,'')||Sales_Bill_No,',' order by Sales_Bill_Id) from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id in (" & B1 & "," & B2 & ")")

        Dim Main = frmLogin.FMain
        ' The toolbar item is clicked first; Last takes the newest such child, and disposing it
        ' leaves none open before the right-click item is tried.
        Answering(AddressOf Main.PaymentReceiptDetailsToolStripMenuItem.PerformClick)
        Dim Form = Main.MdiChildren.OfType(Of FormDCReportBillWise).Last()
        ' Tag and Messages are joined, so the check also fails if any message was raised.
        Assert.That(Form.Tag & Messages, [Is].EqualTo("PaymentReceiptDetails"), "the toolbar item")
        Form.Dispose()
        Answering(AddressOf Main.PaymentReceiptDetailsToolStripMenuItem1.PerformClick)
        Form = Main.MdiChildren.OfType(Of FormDCReportBillWise).Single()
        Assert.That(Form.Tag & Messages, [Is].EqualTo("PaymentReceiptDetails"), "the right-click item")
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)

        ' Button1 prints straight to the report viewer without a message.
        Answering(AddressOf Form.Button1.PerformClick)
        Assert.That(Messages, [Is].Empty, "printed")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The viewer must hold exactly one data source; its value is read as the printed table.
        Dim Printed = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        ' One expected line means one printed row, whose SalesBillNo carries both bill numbers
        ' joined by commas.
        Assert.That(String.Join(";", Printed.Rows.Cast(Of DataRow).Select(Function(x) x("Customer_Name") & "," & Val(x("Payment_Receipt_Amount")) & "," & x("Mode_Of_Payment_No") & "," & x("SalesBillNo"))),
                    [Is].EqualTo(Name & ",500,PRC1," & BillNos))
        Viewer.Dispose()

        ' Yesterday holds no receipt of the customer.
        Form.DateTimePickerFromDate.Value = Today.AddDays(-1) : Form.DateTimePickerToDate.Value = Today.AddDays(-1)
        ' With both pickers on yesterday, Show Report finds none of the customer's receipts and
        ' must refuse.
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"))
        ' The refusal opens no viewer.
        Assert.That(Application.OpenForms.OfType(Of frmRDLCReportViewer).Count(), [Is].EqualTo(0))
        Form.Dispose()
        Main.Dispose()
    End Sub

End Class
End Namespace
