' The supplier reports: Outstanding Payment, Payable and Item Receipt Report (FormOutstandingSummaryReport, Tags
' SupplierOutstandingPayments, SupplierOutstandingSummary, PurchaseReceipt) and Outstanding Bill Wise
' (FormSupplierOutstandingBillWiseReport), each opened from its menu item, for the test's own supplier, its purchase
' bills (one part paid today, one paid in full, one unpaid of 40 days ago) and an item receipt, loaded and printed.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Builds its own supplier ledger with three purchase bills and an item receipt dated relative to
''' today. It then opens each supplier report from its menu, loads it, and compares the grid text
''' and the printed data with figures derived from those documents. Open, Press, Shown and Printed
''' are shared by both tests. Open clicks a menu item, picks the supplier, and sets the From date 60
''' days back. Press clicks a named button while dialogs are answered. Shown reads the spread grid
''' cell by cell. Printed reads the report viewer's data table and closes the viewer.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SupplierOutstandingTest

    ''' <summary>A supplier (Sundry Creditors) named N with its bills and an item receipt; returns its id.</summary>
    Private Shared Function Documents(ByVal N As String) As String
        ' Rows returns the value of the returning column, so Supplier holds the ledger's id.
        Dim Supplier = Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=23 where Customer_Id=" & ReceiptTest.NewLedger(N) & " returning Customer_Id")
        ' Each string is "days back,net,paid". For example, "0,1000,400" becomes bill SO01000,
        ' dated today, with 400 paid and 600 still due. "0,500,500" is paid in full, and
        ' "40,300,0" is SO40300, dated 40 days ago and unpaid.
        For Each Bill In {"0,1000,400", "0,500,500", "40,300,0"}
            Dim B = Bill.Split(","c)
            ' The next PurId is taken as the current maximum plus one, inside the same insert.
            Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,PurInvNo,Supplier_Id,Company_Id,NetAmt,Net_Amount,Update_Paid_Amt) select coalesce(max(PurId),0)+1,'SO" & B(0) & B(1) &
                 "',current_date-" & B(0) & ",'INV" & B(1) & "'," & Supplier & "," & gblCompId & "," & B(1) & "," & B(1) & "," & B(2) & " from Elmevex_PurchaseBill_Hdr returning PurId")
        Next
        ' The receipt's number equals its id. Its total is 200 and its net amount 236; the item
        ' receipt report shows both.
        Rows("insert into ELMEVEX_PURCHASE_RECEIPT_HEADER (PO_Receipt_Id,PO_Receipt_No,PO_Receipt_Date,DC_No,Supplier_Id,Company_Id,Total_Amount,Net_Amount) select coalesce(max(PO_Receipt_Id),0)+1," &
             "coalesce(max(PO_Receipt_Id),0)+1,current_date,'DC" & N & "'," & Supplier & "," & gblCompId & ",200,236 from ELMEVEX_PURCHASE_RECEIPT_HEADER returning PO_Receipt_Id")
        Return Supplier
    End Function

    ''' <summary>The screen this menu item opens, with the supplier N picked through its help and the From date 60 days back.</summary>
    Private Shared Function Open(Of T As Form)(ByVal Item As MenuItem, ByVal N As String) As T
        ' Answering handles any dialog raised while the menu item opens the screen.
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' Last picks the newest screen of this type if an earlier one is still open.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Last()
        ReceiptTest.EnterLedger(CType(Form.Controls.Find("TextBoxSupplier", True).First(), TextBox), N)
        ' Sixty days back covers the 40-day-old bill.
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = Today.AddDays(-60)
        Return Form
    End Function

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Form.Controls.Find(Button, True).First(), Button).PerformClick())
    End Sub

    ''' <summary>The grid's rows (columns 1 to its last), cells joined by ",", rows by ";".</summary>
    Friend Shared Function Shown(ByVal Form As Form, ByVal Grid As String) As String
        ' G is typed Object, so the spread grid's MaxRows, MaxCols, Row, Col and Text are reached
        ' by late binding.
        Dim G As Object = Form.Controls.Find(Grid, True).First()
        Return String.Join(";", Enumerable.Range(1, G.MaxRows).Select(Function(r) String.Join(",", Enumerable.Range(1, G.MaxCols).Select(Function(c)
                                                                                                                                         ' Row and Col select the cell whose Text is read
                                                                                                                                         ' next, so they must be set before the read.
                                                                                                                                         G.Row = r : G.Col = c
                                                                                                                                         Return CStr(G.Text)
                                                                                                                                     End Function))))
    End Function

    ''' <summary>The viewer's rows, these columns of each joined by ",", rows by ";"; the viewer is closed.</summary>
    Friend Shared Function Printed(ByVal ParamArray Columns As String()) As String
        ' Single throws unless exactly one viewer is open. Disposing it below keeps the next print
        ' from finding two.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The report's single data source holds the printed rows as a DataTable.
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    <Test>
    Public Sub OutstandingPaymentsPayableAndItemReceipts()
        ClientSession.InMessageLoop(AddressOf OutstandingJob)
    End Sub

    Private Shared Sub OutstandingJob()
        LogIn()
        Dim N = "SO " & Now.Ticks
        Documents(N)
        ' The dd/MM/yyyy format matches how the grids show dates.
        Dim Old = Format(Today.AddDays(-40), "dd/MM/yyyy"), Now_ = Format(Today, "dd/MM/yyyy")
        Dim Form = Open(Of FormOutstandingSummaryReport)(frmLogin.FMain.MenuItemOutstandingPayments, N)
        Press(Form, "btnLoad")
        Assert.That(Messages, [Is].Empty)
        ' The older bill is listed first: 300 unpaid, then 1000 less 400 paid, 600 due. The fully
        ' paid bill is absent.
        Assert.That(Shown(Form, "GridOutstanding"), [Is].EqualTo(N & ",SO40300," & Old & ",300.00,0.00,300.00;" & N & ",SO01000," & Now_ & ",1000.00,400.00,600.00"),
                    "the bills still to pay, the one paid in full left out")
        ' 300 plus 600 gives the 900 total.
        Assert.That(Form.Controls.Find("TextBoxTotal", True).First().Text, [Is].EqualTo("900.00"))
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("PO_Receipt_No", "Balance_Amount"), [Is].EqualTo("SO40300,300.0000;SO01000,600.0000"), "printed")
        ' Moving the From date to 30 days back leaves the 40-day-old bill outside the range.
        CType(Form.Controls.Find("DateTimePickerFromDate", True).First(), DateTimePicker).Value = Today.AddDays(-30)
        Press(Form, "btnLoad")
        Assert.That(Shown(Form, "GridOutstanding"), [Does].Not.Contain("SO40300"), "a bill before the From date left out")
        Form.Dispose()

        Form = Open(Of FormOutstandingSummaryReport)(frmLogin.FMain.MenuItemOutSupplier, N)
        Assert.That(Form.Tag, [Is].EqualTo("SupplierOutstandingSummary"))
        Press(Form, "btnLoad")
        ' The two bills with a balance are summed: 1000 plus 300 gives 1300 net, 400 is paid and
        ' 900 is due. The paid-in-full bill of 500 is not counted.
        Assert.That(Shown(Form, "GridOutstanding"), [Is].EqualTo(N & ",1300.00,400.00,900.00"), "the supplier's bills summed")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("Supplier_Name", "Balance_Amount"), [Is].EqualTo(N & ",900.0000"))
        Form.Dispose()

        Form = Open(Of FormOutstandingSummaryReport)(frmLogin.FMain.MenuItemMRNReport, N)
        Press(Form, "btnLoad")
        ' Only the end of the grid text is checked, which is the receipt's row: date, DC number,
        ' total 200, 0, net 236.
        Assert.That(Shown(Form, "GridOutstanding"), [Does].EndWith(Now_ & ",DC" & N & ",200.00,0.00,236.00"), "the item receipt")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("DC_No", "Net_Amount"), [Is].EqualTo("DC" & N & ",236.0000"))
        ' With the second date type, the test expects the search to use the From date alone, 60
        ' days back, when nothing was received.
        CType(Form.Controls.Find("ComboBoxDateType", True).First(), ComboBox).SelectedIndex = 1
        Press(Form, "btnLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "none received on the From date alone")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OutstandingBillWiseWithDelayDays()
        ClientSession.InMessageLoop(AddressOf BillWiseJob)
    End Sub

    Private Shared Sub BillWiseJob()
        LogIn()
        Dim N = "SB " & Now.Ticks
        Documents(N)
        Dim Form = Open(Of FormSupplierOutstandingBillWiseReport)(frmLogin.FMain.MenuItemSupOutBillWise, N)
        Press(Form, "btnLoad")
        ' Each row reads supplier, bill, date, invoice, days since the bill, net, paid and
        ' balance. The old bill shows 40 days and today's bill shows 0.
        Assert.That(Shown(Form, "GridDetails"), [Is].EqualTo(N & ",SO40300," & Format(Today.AddDays(-40), "dd/MM/yyyy") & ",INV300,40,300.00,0.00,300.00;" &
                                                             N & ",SO01000," & Format(Today, "dd/MM/yyyy") & ",INV1000,0,1000.00,400.00,600.00"))
        ' A delay of 30 keeps only bills at least 30 days old, so only SO40300 remains.
        Form.Controls.Find("TextBoxdelaydays", True).First().Text = "30"
        Press(Form, "btnLoad")
        Assert.That(Shown(Form, "GridDetails"), [Does].StartWith(N & ",SO40300,").And.Not.Contain("SO01000"), "only the bill 30 days or more old")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("PO_Receipt_No", "Days", "Balance_Amount"), [Is].EqualTo("SO40300,40,300.0000"), "printed")
        ' 41 exceeds the oldest bill's 40 days, so nothing is found.
        Form.Controls.Find("TextBoxdelaydays", True).First().Text = "41"
        Press(Form, "btnLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no bill that old")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
