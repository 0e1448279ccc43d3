' Supplier and Customer Invoice Ageing (FormInvoiceAgeingReport, Tags SupplierAgeingReport and InvoiceAgeingReport):
' the open bills of the test's own supplier and customer spread over the company's ageing slabs (0-30, 31-60) by their
' age on the As On date, loaded and printed; a company without slabs is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class InvoiceAgeingReportTest

    ''' <summary>The company's slabs of this type become 0-30 and 31-60 days.</summary>
    Private Shared Sub Slabs(ByVal SlabType As String)
        ' Clearing the company's slabs of this type first makes the two inserted rows the only
        ' slabs of that type.
        Call New WovenServ.WovenService().AgeingSlabDelete(SlabType, gblCompId)
        ' Both selects read the same max before inserting, so the ids are max+1 and max+2; ages
        ' above 60 fall outside both slabs.
        Rows("insert into ELMEVEX_AgeingSlab_MST (Slab_Id,Slab_Type,Slab_No,From_Days,To_Days,Company_Id) select coalesce(max(Slab_Id),0)+1,'" & SlabType & "',1,0,30," & gblCompId &
             " from ELMEVEX_AgeingSlab_MST union all select coalesce(max(Slab_Id),0)+2,'" & SlabType & "',2,31,60," & gblCompId & " from ELMEVEX_AgeingSlab_MST returning Slab_Id")
    End Sub

    Private Shared Function Open(ByVal Item As MenuItem, ByVal N As String) As FormInvoiceAgeingReport
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' Last picks the newest ageing window in case an earlier one is still open.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormInvoiceAgeingReport).Last()
        ReceiptTest.EnterLedger(Form.TextBoxName, N)
        Return Form
    End Function

    <Test>
    Public Sub BillsSpreadOverTheSlabs()
        ClientSession.InMessageLoop(AddressOf AgeingJob)
    End Sub

    Private Shared Sub AgeingJob()
        LogIn()
        Dim N = "AG " & Now.Ticks
        ' The new ledger's Group_Id is set to 23, and its id is returned for the purchase bills
        ' below.
        Dim Supplier = Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=23 where Customer_Id=" & ReceiptTest.NewLedger(N) & " returning Customer_Id")
        Dim Customer = ReceiptTest.NewLedger("C" & N)
        ' Each entry is "age in days,amount,paid"; for example, "20,50,20" is a bill dated 20 days
        ' back for 50 with 20 paid, which leaves a balance of 30.
        For Each Bill In {"10,100,0", "20,50,20", "45,200,0", "100,70,0"}
            Dim B = Bill.Split(","c)
            Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Supplier_Id,Company_Id,NetAmt,Net_Amount,Update_Paid_Amt) select coalesce(max(PurId),0)+1,'AG" & B(0) & "',current_date-" & B(0) &
                 "," & Supplier & "," & gblCompId & "," & B(1) & "," & B(1) & "," & B(2) & " from Elmevex_PurchaseBill_Hdr returning PurId")
            ' The same four bills are written as the customer's sales bills, so the customer
            ' report further down expects the same totals as the supplier one.
            Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Company_Id,CBranch_Id,Customer_Id,Net_Amount,Update_Received_Amount) select coalesce(max(Sales_Bill_Id),0)+1,0,current_date-" & B(0) &
                 ",'R'," & gblCompId & ",1," & Customer & "," & B(1) & "," & B(2) & " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        Next
        Slabs("Supplier")
        Slabs("Customer")
        Dim Form = Open(frmLogin.FMain.MenuItemSupplierInvoiceAgeing, N)
        Answering(AddressOf Form.btnLoad.PerformClick)
        Assert.That(Messages, [Is].Empty)
        Assert.That(SupplierOutstandingTest.Shown(Form, "GridAgeing"), [Is].EqualTo(N & ",130.00,200.00,70.00,400.00"), "0-30: 100 + 50 - 20, 31-60: 200, above 60: 70")
        ' Row 0 is the header, and column 4 is the bucket for ages beyond the last slab.
        Form.GridAgeing.Row = 0 : Form.GridAgeing.Col = 4
        Assert.That(Form.GridAgeing.Text, [Is].EqualTo("Above 60 Days"))
        Answering(AddressOf Form.ButtonShowReport.PerformClick)
        ' Printed lines run from the oldest bill first; the bill aged 100 days gets Slab_No 3, the
        ' bucket beyond the two defined slabs.
        Assert.That(SupplierOutstandingTest.Printed("Bill_No", "Days", "Balance", "Slab_No"), [Is].EqualTo("AG100,100,70.0000,3;AG45,45,200.0000,2;AG20,20,30.0000,1;AG10,10,100.0000,1"))
        ' Moving As On 30 days back drops the 10- and 20-day bills, which lie after that date, and
        ' makes the others younger: 45 becomes 15 and 100 becomes 70, giving 200, 0, 70 and a
        ' total of 270.
        Form.DateTimePickerAsOn.Value = Today.AddDays(-30)
        Answering(AddressOf Form.btnLoad.PerformClick)
        Assert.That(SupplierOutstandingTest.Shown(Form, "GridAgeing"), [Is].EqualTo(N & ",200.00,0.00,70.00,270.00"), "as on 30 days back: the later bills left out, the rest younger")
        Form.Dispose()

        Form = Open(frmLogin.FMain.MenuItemInvoiceAgeing, "C" & N)
        Answering(AddressOf Form.btnLoad.PerformClick)
        Assert.That(SupplierOutstandingTest.Shown(Form, "GridAgeing"), [Is].EqualTo("C" & N & ",130.00,200.00,70.00,400.00"), "the customer's sales bills")
        ' A company id with no slabs defined sends the load to the refusal message.
        Form.TextBoxCompany.Tag = 999999
        Answering(AddressOf Form.btnLoad.PerformClick)
        Assert.That(Messages, [Is].EqualTo("Ageing Slabs Not Defined For Customer;"), "a company without slabs refused")
        Form.Dispose()
        ' Deleting both slab types again leaves the company with no ageing slabs of either kind
        ' after the test.
        Call New WovenServ.WovenService().AgeingSlabDelete("Supplier", gblCompId)
        Call New WovenServ.WovenService().AgeingSlabDelete("Customer", gblCompId)
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
