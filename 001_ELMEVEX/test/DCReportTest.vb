' The sales reports of FormDCReport, each opened from its menu item with its Tag: the delivery challans (all, pending,
' pending invoice), the sales register, customer item details, customer wise bill details and the customer outstanding
' (receivable), loaded into their grids or printed, from a challan and a bill that the test makes for its own customer.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Windows Forms screens need an STA thread, so every test of the fixture runs in that apartment.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DCReportTest

    ''' <summary>A customer under Sundry Debtors, an item, a challan of 3 not yet billed and a bill of 2 x 100 with 9% + 9%, all today.</summary>
    Private Shared Sub Documents(ByVal N As String)
        ' The same next-key subquery: the largest key plus one, or 1 on an empty table, evaluated
        ' within each insert.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' The customer is "DR Customer " plus N. N comes from the clock's ticks, so each run's
        ' names stay apart and the lookups by name and item code match only this run's rows.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,Phone,StateCode) select " & NextId("ELMEVEX_CUSTOMER_MST", "Customer_Id") &
             ",'DR Customer " & N & "',1,'Y',0,Group_Id,'0442','33' from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Box" & N & "') returning UOM_Id")
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Active) select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
             ",'DRI" & N & "','DR Item " & N & "',UOM_Id,'Y' from ELMEVEX_UOM_MST where UOM_Description='Box" & N & "' returning Product_Details_Id")
        ' Ids builds the from and where parts of the inserts below. Given "", it covers only
        ' customer C and item P of this N. Given a header table, it adds that table as H, joined
        ' to C by Customer_Id, so a detail finds the header just made for this customer. For
        ' example, Ids("ELMEVEX_Sales_Bill_Header") adds ",ELMEVEX_Sales_Bill_Header H" and " and
        ' H.Customer_Id=C.Customer_Id".
        Dim Ids = Function(Header As String) " from ELMEVEX_CUSTOMER_MST C,ELMEVEX_Product_Details_Mst P" & If(Header = "", "", "," & Header & " H") &
                                             " where C.Customer_Name='DR Customer " & N & "' and P.ItemCode='DRI" & N & "'" & If(Header = "", "", " and H.Customer_Id=C.Customer_Id")
        Rows("insert into ELMEVEX_Delivery_Chellan_Header (Delivery_Chellan_Id,Delivery_Chellan_No,Delivery_Chellan_Date,Type,Customer_Id,CBranch_Id,Company_Id,Created_By) select " &
             NextId("ELMEVEX_Delivery_Chellan_Header", "Delivery_Chellan_Id") & ",0,current_date,'R',C.Customer_Id,1,1,1" & Ids("") & " returning Delivery_Chellan_Id")
        ' The challan line of 3 starts with Invoice_Raised 'N'; ChallanJob later sets it to 'Y' to
        ' move it from pending to invoiced.
        Rows("insert into ELMEVEX_Delivery_Chellan_Detail (Delivery_Chellan_Detail_Id,Delivery_Chellan_Id,Product_Details_Id,UOM_Id,Quantity,Invoice_Raised) select " &
             NextId("ELMEVEX_Delivery_Chellan_Detail", "Delivery_Chellan_Detail_Id") & ",H.Delivery_Chellan_Id,P.Product_Details_Id,P.UOM_Id,3,'N'" & Ids("ELMEVEX_Delivery_Chellan_Header") & " returning Delivery_Chellan_Detail_Id")
        ' The bill header has the same figures as in DCReportBillWiseTest: total 200, 18 + 18 tax,
        ' net 236, on credit.
        Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,CBranch_Id,Customer_Id,Branch_Id,Total_Amount,VAT_Amount,SGSTAmt,IGSTAmt,Net_Amount,PayMode,Created_By) select " &
             NextId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id") & ",0,current_date,'R','DR',1,1,C.Customer_Id,0,200,18,18,0,236,'Credit',1" & Ids("") & " returning Sales_Bill_Id")
        ' A purchase rate of 80 against a rate of 100 gives the register a profit of 2 x (100 -
        ' 80) = 40.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Act_UOM,Act_Qty,Quantity,Act_Rate,Amount,Purchase_Rate) select " &
             NextId("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id") & ",H.Sales_Bill_Id,P.Product_Details_Id,P.UOM_Id,2,2,100,200,80" & Ids("ELMEVEX_Sales_Bill_Header") & " returning Sales_Bill_Detail_Id")
    End Sub

    ''' <summary>The screen that this menu item opens, with the customer of N picked through its help.</summary>
    Private Shared Function Open(ByVal Item As MenuItem, ByVal N As String, Optional ByVal Prefix As String = "DR Customer ") As FormDCReport
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDCReport).Last()
        Dim Customer = Form.Controls.Find("TextBoxCustomer", True).First()
        Customer.Text = Prefix & N
        ' Enter is raised through the protected OnKeyDown by reflection, so the screen's help
        ' picks the typed name; unlike Press, this call is not wrapped in Answering.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Customer, {New KeyEventArgs(Keys.Enter)})
        ' Val of a missing or empty Tag is 0, so a customer the help did not pick stops the test
        ' here.
        Assert.That(Val(Customer.Tag), [Is].GreaterThan(0), "the customer picked")
        Return Form
    End Function

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Form.Controls.Find(Button, True).First(), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' Reads only row 1 of the late-bound grid, setting Row and then Col before reading Text for
    ''' each requested column.
    ''' </summary>
    Private Shared Function Row(ByVal Form As Form, ByVal Grid As String, ByVal ParamArray Cols As Integer()) As String
        Dim G As Object = Form.Controls.Find(Grid, True).First()
        G.Row = 1
        Return String.Join(",", Cols.Select(Function(c)
                                                G.Col = c
                                                Return CStr(G.Text)
                                            End Function))
    End Function

    ''' <summary>The viewer's rows (its first data source), these columns of each joined by ",", rows by ";"; the viewer is closed.</summary>
    Private Shared Function Printed(ByVal ParamArray Columns As String()) As String
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    <Test>
    Public Sub ChallansListedAllPendingAndPrinted()
        ClientSession.InMessageLoop(AddressOf ChallanJob)
    End Sub

    Private Shared Sub ChallanJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        Dim Form = Open(frmLogin.FMain.MenuItemDOAll, N)
        Press(Form, "Buttonload")
        Assert.That(Row(Form, "GridDN", 1, 5, 6, 8), [Is].EqualTo("DR Customer " & N & ",DR Item " & N & ",3,Pending"), "the challan line")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("Product_Details_Description"), [Is].EqualTo("DR Item " & N), "printed")
        Form.Dispose()
        ' Both pending menus must list the unbilled challan line with the status Pending.
        For Each Item In {frmLogin.FMain.MenuItemPendingDO, frmLogin.FMain.MnuPendingInvoice}
            Form = Open(Item, N)
            Press(Form, "Buttonload")
            Assert.That(Row(Form, "GridDN", 5, 8), [Is].EqualTo("DR Item " & N & ",Pending"), "pending for a bill")
            Form.Dispose()
        Next
        ' Marks the challan line as billed through its item, whose code only this run's N has. The
        ' pending report must then drop it, while the all report shows it as Invoiced.
        Rows("update ELMEVEX_Delivery_Chellan_Detail set Invoice_Raised='Y' where Product_Details_Id=(select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='DRI" & N & "') returning 1")
        Form = Open(frmLogin.FMain.MenuItemPendingDO, N)
        Press(Form, "Buttonload")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a billed challan is no longer pending")
        Form.Dispose()
        Form = Open(frmLogin.FMain.MenuItemAll, N)
        Press(Form, "Buttonload")
        Assert.That(Row(Form, "GridDN", 5, 8), [Is].EqualTo("DR Item " & N & ",Invoiced"), "the delivery note report lists it billed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub SalesRegisterItemsAndBillsOfTheCustomer()
        ClientSession.InMessageLoop(AddressOf SalesJob)
    End Sub

    Private Shared Sub SalesJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        Dim Form = Open(frmLogin.FMain.MenuItemSalesRegister, N)
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("Net_Amount", "Profit"), [Is].EqualTo("236.0000,40.0000"), "the bill in the register, 2 x (100 - 80) profit")
        Form.Dispose()
        Form = Open(frmLogin.FMain.MenuItemCustomerItemDetail, N)
        Press(Form, "Buttonload")
        ' GridCusDtls row 1 holds the item, its unit Box plus N, the quantity 2 and the amount 2 x
        ' 100 = 200.
        Assert.That(Row(Form, "GridCusDtls", 2, 3, 4, 5), [Is].EqualTo("DR Item " & N & ",Box" & N & ",2,200"), "the item sold")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("Amount"), [Is].EqualTo("200.0000"))
        Form.Dispose()
        Form = Open(frmLogin.FMain.MnuCustomerWiseBillDetails, N)
        Press(Form, "Buttonload")
        ' Row 1 holds total 200.00, tax 18 + 18 = 36.00 and net 236.00. The TextBoxNetAmount total
        ' is appended so that both are checked in one string.
        Assert.That(Row(Form, "GrdCusWiseBilldtls", 3, 5, 6, 7) & "," & Form.Controls.Find("TextBoxNetAmount", True).First().Text,
                    [Is].EqualTo("DR Customer " & N & ",200.00,36.00,236.00,236.00"), "the bill and the totals")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CustomerOutstandingFromTheBill()
        ClientSession.InMessageLoop(AddressOf OutstandingJob)
    End Sub

    Private Shared Sub OutstandingJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        ' Both menu items open FormDCReport and must show the same receivable row: debit 236,
        ' credit 0 and a balance of 236.00 Dr.
        For Each Item In {frmLogin.FMain.MenuItemOutCustomer, frmLogin.FMain.MenuItemOutstandingReceipts}
            Dim Form = Open(Item, N)
            Press(Form, "Buttonload")
            Assert.That(Messages, [Is].Empty)
            Assert.That(Row(Form, "GridOSRecievable", 1, 2, 6, 7, 8), [Is].EqualTo("DR Customer " & N & ",0442,236,0,236.00 Dr"), "the bill is owed")
            Form.Dispose()
        Next
        ' Cancels every bill of the customer, which is only the one Documents made, so nothing
        ' should remain owed.
        Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Customer_Id=(select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='DR Customer " & N & "') returning 1")
        Dim Cancelled = Open(frmLogin.FMain.MenuItemOutCustomer, N)
        Press(Cancelled, "Buttonload")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing owed once the bill is cancelled")
        Cancelled.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OutstandingAndBillDetailsPrinted()
        ClientSession.InMessageLoop(AddressOf PrintJob)
    End Sub

    ''' <summary>Print on Receivable (summary), Customer Outstanding and Customer Wise Bill Details: the bill of 236 (200 + tax) owed.</summary>
    Private Shared Sub PrintJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        For Each Item In {frmLogin.FMain.MenuItemOutCustomer, frmLogin.FMain.MenuItemOutstandingReceipts, frmLogin.FMain.MnuCustomerWiseBillDetails}
            Dim Form = Open(Item, N)
            Press(Form, "ButtonShowReport")
            Assert.That(Messages, [Is].Empty, Item.Text)
            ' Each expected string has the form "columns=values". Split at "=", the left part
            ' names the printed columns and the right part gives their values after the customer
            ' name. For MenuItemOutCustomer, Printed("CustomerName", "Debit", "Credit") must equal
            ' "DR Customer N,236.0000,0.0000".
            Dim Expected = If(Item Is frmLogin.FMain.MenuItemOutCustomer, "CustomerName,Debit,Credit=236.0000,0.0000",
                           If(Item Is frmLogin.FMain.MenuItemOutstandingReceipts, "Customer_Name,Net_Amount,Balance=236.0000,236.0000", "Customer_Name,Net_Amount,Total_Amount=236.0000,200.0000")).Split("="c)
            Assert.That(Printed(Expected(0).Split(","c)), [Is].EqualTo("DR Customer " & N & "," & Expected(1)), Item.Text)
            Form.Dispose()
        Next
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>Two bills of the customer of N saved through Sales > Sales Invoice (SalesBillTest's masters: the item at 100 with 18%
    ''' GST, bought at 80): 2 of it today and 3 on the last day of last month; their ids, the earlier first.</summary>
    Friend Shared Function TwoBills(ByVal N As String) As String()
        ' The bills are saved through the sales invoice screen with SalesBillTest's masters and
        ' NewBill, so the register reads what that screen writes.
        SalesBillTest.Masters(N)
        ' The two days are today and the last day of the previous month, found as the first of
        ' this month less one day. On 15 March that is 28 or 29 February.
        For Each Day In {Today, New Date(Today.Year, Today.Month, 1).AddDays(-1)}
            Dim Bill = SalesBillTest.NewBill(N, If(Day = Today, "2", "3"))
            CType(Bill.Controls.Find("DateTimePickerBillDate", True).First(), DateTimePicker).Value = Day
            ClickToolbar(Bill, "Save")
            ' Each save must report Record Saved and the print message, and it leaves one report
            ' viewer open. That viewer is disposed here, with the bill and the main window, so
            ' that Single finds just one viewer in the next pass.
            Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
            Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
            Bill.Dispose()
            frmLogin.FMain.Dispose()
        Next
        ' Sorted by bill date, element 0 is last month's bill of 3 and element 1 is today's bill
        ' of 2.
        Return Rows("select H.Sales_Bill_Id from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "' order by H.Sales_Bill_Date").Split(";"c)
    End Function

    <Test>
    Public Sub SalesRegisterWithProfitByDateTypeAndABillOpened()
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    ''' <summary>Sales > Sales Register, Load: a row per bill (customer, amount, taxable value, tax, untaxed, value, with tax, cost; the
    ''' profit and its percent of the cost when With Profit is ticked) and the totals row; each date type lists the bills of its
    ''' dates; a double click on a row opens its bill.</summary>
    Private Shared Sub RegisterJob()
        Dim N = CStr(Now.Ticks), Ids = TwoBills(N)
        LogIn()
        Dim Form = Open(frmLogin.FMain.MenuItemSalesRegister, N, "SB Customer ")
        Dim Grid As Object = Form.Controls.Find("GridSalesRegister", True).First()
        ' Shown reads every grid row from 1 to MaxRows, taking columns 1, 5 and 10 to 17 through
        ' SalesBillTest.Cell; cells are joined by "," and rows by ";".
        Dim Shown = Function() String.Join(";", Enumerable.Range(1, Grid.MaxRows).Select(Function(r) String.Join(",", {1, 5, 10, 11, 12, 13, 14, 15, 16, 17}.Select(Function(c) SalesBillTest.Cell(Grid, c, r)))))
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ' The From date goes back a month and a day, for example to 14 February on 15 March, so it
        ' reaches the last day of last month and both bills load. On 31 March, AddMonths clamps to
        ' the end of February, and one day less still falls before February's last day.
        CType(Find("DateTimePickerFromDate"), DateTimePicker).Value = Today.AddMonths(-1).AddDays(-1)
        Press(Form, "Buttonload")
        ' The expected row for a bill of Qty at 100 with 18% tax and a cost of 80. For 3: amount
        ' and taxable value 300.00, tax 54, untaxed 0.00, value 300.00, with tax 354.00, cost
        ' 240.00, then the profit columns. A Profit of "," leaves both profit columns empty.
        Dim Bill = Function(Qty As Integer, Profit As String) "SB Customer " & N & "," & Qty * 100 & ".00," & Qty * 100 & ".00," & Qty * 18 & ",0.00," & Qty * 100 & ".00," & Qty * 118 & ".00," & Qty * 80 & ".00," & Profit
        ' Last month's bill comes first, then a blank row, then Grand Total: 300 + 200 = 500.00,
        ' tax 54 + 36 = 90.00, with tax 590.00 and cost 240 + 160 = 400.00.
        Assert.That(Shown(), [Is].EqualTo(Bill(3, ",") & ";" & Bill(2, ",") & ";,,,,,,,,,;Grand Total,500.00,500.00,90.00,,500.00,590.00,400.00,0.00,0.00"), "the two bills and their totals")
        CType(Find("ChkWithProfit"), CheckBox).Checked = True
        Press(Form, "Buttonload")
        ' Profit is value less cost: 300 - 240 = 60 and 200 - 160 = 40. Its percent of the cost is
        ' 60 / 240 = 25 and 40 / 160 = 25. The totals row shows 100.00 and the two percents added,
        ' 25 + 25 = 50.00.
        Assert.That(Shown(), [Is].EqualTo(Bill(3, "60.00,25") & ";" & Bill(2, "40.00,25") & ";,,,,,,,,,;Grand Total,500.00,500.00,90.00,,500.00,590.00,400.00,100.00,50.00"), "with profit: value less cost, over cost")
        ' On: the To date (today) alone; Month to Date: from the first; Year to Date: from January, so last month's bill too unless in January.
        For Each Type In {1, 2, 3}
            CType(Find("ComboBoxDateType"), ComboBox).SelectedIndex = Type
            Press(Form, "Buttonload")
            ' MaxRows less the blank row and the Grand Total row is the number of bills listed.
            Assert.That(Grid.MaxRows - 2, [Is].EqualTo(If(Type = 3 And Today.Month > 1, 2, 1)), "date type " & Type)
        Next
        ' After Year to Date has been chosen, the From date has been moved to 1 January of this
        ' year.
        Assert.That(CType(Find("DateTimePickerFromDate"), DateTimePicker).Value.Date, [Is].EqualTo(New Date(Today.Year, 1, 1)))
        ' The row of today's bill (the last), double-clicked: the bill opens in the sales invoice screen.
        Grid.SetActiveCell(3, Grid.MaxRows - 2)
        ' The grid's double-click handlers are read from the private DblClickEvent field of
        ' AxfpSpread. They are then invoked directly, with column 3 and that row, as a double
        ' click would raise them.
        Dim DblClick = CType(GetType(AxFPSpreadADO.AxfpSpread).GetField("DblClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grid), [Delegate])
        Answering(Sub() DblClick.DynamicInvoke(Grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent With {.col = 3, .row = Grid.MaxRows - 2}))
        Dim Opened = Application.OpenForms.OfType(Of FormSalesBill).Single()
        ' The opened invoice screen keeps the bill's id in the Tag of TextboxBillNo; Ids(1) is
        ' today's bill.
        Assert.That(CStr(Opened.Controls.Find("TextboxBillNo", True).First().Tag), [Is].EqualTo(Ids(1)), "today's bill shown")
        Opened.Dispose()
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub HeadOfficePickedThroughTheBranchHelp()
        ClientSession.InMessageLoop(AddressOf BranchJob)
    End Sub

    ''' <summary>F2 in the emptied Company Branch box, Head Office picked in the help window: no message, the box holds it.</summary>
    Private Shared Sub BranchJob()
        LogIn()
        Answering(AddressOf frmLogin.FMain.MenuItemSalesRegister.PerformClick)
        Dim Branch = frmLogin.FMain.MdiChildren.OfType(Of FormDCReport).Last().Controls.Find("txtBranchName", True).First()
        ' The box is emptied and its Tag set to 0, so the Head Office text and the Tag of 1 can
        ' only come from the F2 help.
        Branch.Text = "" : Branch.Tag = 0
        AdminScreensTest.Picking("Head Office", Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Branch, {New KeyEventArgs(Keys.F2)}))
        Assert.That(Messages, [Is].Empty, "no message")
        Assert.That(Branch.Text & "," & Branch.Tag, [Is].EqualTo("Head Office,1"))
        ' FindForm reaches the FormDCReport that holds the box, so the screen is disposed before
        ' the main window.
        Branch.FindForm().Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
