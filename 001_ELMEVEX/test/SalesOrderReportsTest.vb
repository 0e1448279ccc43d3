' The sales order and quotation reports under Reports > Sales MIS, each opened from its menu item: sales order status,
' sales order tracking, item wise tracking and the quotation report, loaded into their grids and printed, from an order,
' its challans and bill and two quotations that the test makes for its own customer.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The STA apartment is needed because each job drives Windows Forms menus, forms and controls,
''' which expect a single-threaded apartment thread.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesOrderReportsTest

    ''' <summary>A customer under Sundry Debtors, two items, an order today due yesterday of 5 of the first item (delivered and
    ''' billed in full) and 4 of the second (1 delivered), and two quotations, the first of them taken into the order.</summary>
    Private Shared Sub Documents(ByVal N As String)
        ' Builds the text of a subquery, not a value: it yields the table's highest key plus one,
        ' or 1 on an empty table because isnull turns the null maximum into 0. The database works
        ' the id out when the insert runs.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' The customer takes its group from the Sundry Debtors row of the account group master.
        ' The N suffix keeps the name unique, so every later lookup by name finds only this run's
        ' customer.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select " & NextId("ELMEVEX_CUSTOMER_MST", "Customer_Id") &
             ",'SO Customer " & N & "',1,'Y',0,Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        ' The unit has to exist before the items, because each item takes its UOM_Id by looking up
        ' this description.
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Box" & N & "') returning UOM_Id")
        ' Two items, with item codes SOA and SOB plus N; the line loop below finds them by these
        ' codes.
        For Each Item In {"A", "B"}
            Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Active) select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
                 ",'SO" & Item & N & "','SO Item " & Item & N & "',UOM_Id,'Y' from ELMEVEX_UOM_MST where UOM_Description='Box" & N & "' returning Product_Details_Id")
        Next
        ' This shared from-clause gives the customer the alias C, so each header below takes
        ' C.Customer_Id of this run's customer.
        Dim Customer = " from ELMEVEX_CUSTOMER_MST C where C.Customer_Name='SO Customer " & N & "'"
        For Each Ref In {"Q1", "Q2"}
            ' Only Q1 is approved. Both have a net amount of 500, which the quotation report later
            ' shows as Q1 Approved and Ordered and Q2 Not Approved and Open.
            Rows("insert into ELMEVEX_Quotation_Header (Quotation_Id,Quotation_No,Quotation_Date,Company_Id,Customer_Id,RefNo,NetAmount,Approve) select " & NextId("ELMEVEX_Quotation_Header", "Quotation_Id") &
                 ",0,current_date,1,C.Customer_Id,'" & Ref & N & "',500,'" & If(Ref = "Q1", "Y", "N") & "'" & Customer & " returning Quotation_Id")
        Next
        ' The delivery date is yesterday, so the tracking report counts the order as one day late.
        Rows("insert into ELMEVEX_SalesOrder_Hdr (Order_Id,Order_No,Order_Date,Company_Id,CBranch_Id,Customer_Id,Cust_PO_Ref,Delivery_Date) select " & NextId("ELMEVEX_SalesOrder_Hdr", "Order_Id") &
             ",0,current_date,1,1,C.Customer_Id,'PO" & N & "',current_date - 1" & Customer & " returning Order_Id")
        Rows("insert into ELMEVEX_Delivery_Chellan_Header (Delivery_Chellan_Id,Delivery_Chellan_No,Delivery_Chellan_Date,Customer_Id,CBranch_Id,Company_Id) select " &
             NextId("ELMEVEX_Delivery_Chellan_Header", "Delivery_Chellan_Id") & ",0,current_date,C.Customer_Id,1,1" & Customer & " returning Delivery_Chellan_Id")
        Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Company_Id,CBranch_Id,Customer_Id,Net_Amount) select " & NextId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id") &
             ",0,current_date,'R',1,1,C.Customer_Id,500" & Customer & " returning Sales_Bill_Id")
        ' Each entry is item, ordered, delivered, billed. A (5,5,5) comes out Completed. B (4,1,0)
        ' leaves 4 - 1 = 3 to deliver and 4 - 0 = 4 to bill, so it stays Pending.
        For Each Line In {"A,5,5,5", "B,4,1,0"}
            Dim L = Line.Split(","c)
            ' {0} is filled with the header table aliased H. The join on customer ties each detail
            ' row to this run's header for that document.
            Dim Of_ = " from ELMEVEX_CUSTOMER_MST C,ELMEVEX_Product_Details_Mst P,{0} H where C.Customer_Name='SO Customer " & N & "' and P.ItemCode='SO" & L(0) & N & "' and H.Customer_Id=C.Customer_Id"
            ' Every order line points at Q1 through its RefNo, which is what marks Q1 as ordered
            ' in the quotation report.
            Rows("insert into ELMEVEX_SalesOrder_Dtl (Order_Dtl_ID,Order_Id,Product_Id,UOM_Id,Order_Qty,Rate,Quotation_Id) select " & NextId("ELMEVEX_SalesOrder_Dtl", "Order_Dtl_ID") &
                 ",H.Order_Id,P.Product_Details_Id,P.UOM_Id," & L(1) & ",100,(select Q.Quotation_Id from ELMEVEX_Quotation_Header Q where Q.RefNo='Q1" & N & "')" &
                 String.Format(Of_, "ELMEVEX_SalesOrder_Hdr") & " returning Order_Dtl_ID")
            ' Finds the order line by product. Each run's products are new, so it matches only the
            ' line inserted just above, and the order detail must therefore be inserted before the
            ' challan and bill details.
            Dim OrderLine = "(select D.Order_Dtl_ID from ELMEVEX_SalesOrder_Dtl D where D.Product_Id=P.Product_Details_Id)"
            Rows("insert into ELMEVEX_Delivery_Chellan_Detail (Delivery_Chellan_Detail_Id,Delivery_Chellan_Id,Order_Id,Order_Dtl_ID,Product_Details_Id,UOM_Id,Quantity,Act_Qty) select " &
                 NextId("ELMEVEX_Delivery_Chellan_Detail", "Delivery_Chellan_Detail_Id") & ",H.Delivery_Chellan_Id,0," & OrderLine & ",P.Product_Details_Id,P.UOM_Id," & L(2) & "," & L(2) &
                 String.Format(Of_, "ELMEVEX_Delivery_Chellan_Header") & " returning Delivery_Chellan_Detail_Id")
            ' The bill line is made only when the billed count is above zero. Only item A gets
            ' one: 5 at an amount of 500, that is 5 x 100.
            If Val(L(3)) > 0 Then Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,Quantity,Act_Qty,Amount,Order_Dtl_ID) select " &
                                       NextId("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id") & ",H.Sales_Bill_Id,P.Product_Details_Id," & L(3) & "," & L(3) & ",500," & OrderLine &
                                       String.Format(Of_, "ELMEVEX_Sales_Bill_Header") & " returning Sales_Bill_Detail_Id")
        Next
    End Sub

    ''' <summary>The screen of type T that this menu item opens, with the customer (or item) of N picked through its help in this box.</summary>
    Private Shared Function Open(Of T As Form)(ByVal Item As MenuItem, ByVal Box As String, ByVal Name As String) As T
        ' Messages must be empty after the click, so the screen has to open without showing any
        ' message.
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' Last takes the newest child of type T, in case an earlier screen of the same type is
        ' still open.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Last()
        ' Find searches nested containers as well. First fails the test if the box is not there.
        Dim Party = Form.Controls.Find(Box, True).First()
        Party.Text = Name
        ' OnKeyDown is protected, so it is invoked through reflection with Enter, which runs the
        ' box's key handler as a user's Enter would. The help is expected to leave the picked id
        ' in Tag.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Party, {New KeyEventArgs(Keys.Enter)})
        Assert.That(Val(Party.Tag), [Is].GreaterThan(0), "picked")
        Return Form
    End Function

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Form.Controls.Find(Button, True).First(), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' The status combo filters what Load and Show Report return, as the Pending print below shows.
    ''' </summary>
    Private Shared Sub Status(ByVal Form As Form, ByVal Text As String)
        CType(Form.Controls.Find("ComboBoxStatus", True).First(), ComboBox).Text = Text
    End Sub

    ''' <summary>The grid's rows, these columns of each joined by ",", rows by ";".</summary>
    Private Shared Function Grid(ByVal Form As Form, ByVal ParamArray Cols As Integer()) As String
        ' The grid is late bound as Object, so MaxRows, Row, Col and Text are resolved at run
        ' time. Rows run from 1 to MaxRows, and every cell read moves the current cell. For
        ' example, columns 5 and 7 over two rows give "a,b;c,d".
        Dim G As Object = Form.Controls.Find("GridDtls", True).First()
        Return String.Join(";", Enumerable.Range(1, G.MaxRows).Select(Function(r) String.Join(",", Cols.Select(Function(c)
                                                                                                                   G.Row = r : G.Col = c
                                                                                                                   Return CStr(G.Text)
                                                                                                               End Function))))
    End Function

    ''' <summary>The viewer's rows (its first data source), these columns of each joined by ",", rows by ";"; the viewer is closed.</summary>
    Private Shared Function Printed(ByVal ParamArray Columns As String()) As String
        ' Single fails unless exactly one viewer is open, which is why each call disposes its
        ' viewer before returning.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        ' Values go through CStr, so the column's stored scale shows, as in 4.0000 in the asserts.
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    <Test>
    Public Sub OrderStatusOfTheCustomerByLine()
        ClientSession.InMessageLoop(AddressOf StatusJob)
    End Sub

    Private Shared Sub StatusJob()
        ' The tick count makes every name, code and reference unique to this run.
        Dim N = CStr(Now.Ticks)
        LogIn()
        Documents(N)
        Dim Form = Open(Of FormSOStatusReport)(frmLogin.FMain.MnuSOStatus, "TextBoxCustomer", "SO Customer " & N)
        Press(Form, "ButtonLoad")
        ' Columns: description, ordered, delivered, to deliver, delivery status, billed, balance,
        ' bill status. For B that is 4 ordered, 1 delivered, 3 to deliver, 0 billed and 4 balance.
        Assert.That(Grid(Form, 5, 7, 8, 9, 10, 11, 12, 13), [Is].EqualTo("SO Item A" & N & ",5.00,5.00,0.00,Completed,5.00,0.00,Completed;SO Item B" & N & ",4.00,1.00,3.00,Pending,0.00,4.00,Pending"),
                    "ordered, delivered, to deliver, billed and balance of each line")
        Status(Form, "Pending")
        Press(Form, "ButtonShowReport")
        ' The Pending filter drops A. B prints a balance of 4, that is 4 ordered minus 0 billed.
        Assert.That(Printed("Product_Details_Description", "BalanceQty", "DNStatus"), [Is].EqualTo("SO Item B" & N & ",4.0000,Pending"), "printed, the pending line only")
        ' Cancelling the bill takes away A's 5 billed, so the Completed filter below finds no line
        ' at all.
        Rows("update ELMEVEX_Sales_Bill_Header set Cancellation='Y' where Customer_Id=(select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='SO Customer " & N & "') returning 1")
        Status(Form, "Completed")
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a cancelled bill bills nothing: no line is completed")
        ' With the company box cleared, Load is refused before any query.
        Form.Controls.Find("TextBoxCompany", True).First().Text = ""
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"), "refused without a company")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OrderTrackedAndItemTracked()
        ClientSession.InMessageLoop(AddressOf TrackingJob)
    End Sub

    Private Shared Sub TrackingJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        Documents(N)
        Dim Tracking = Open(Of FormSalesOrderTracking)(frmLogin.FMain.MenuItemSalesOrderReport, "TextBoxCustomer", "SO Customer " & N)
        Press(Tracking, "ButtonLoad")
        ' The 1 follows from the delivery date being yesterday. Both statuses are Partial because
        ' B is only partly delivered and is not billed.
        Assert.That(Grid(Tracking, 3, 4, 7, 8, 9, 10), [Is].EqualTo("SO Customer " & N & ",PO" & N & ",1,N,Partial,Partial"), "a day late, partly delivered and billed")
        Press(Tracking, "ButtonShowReport")
        Assert.That(Printed("Cust_PO_Ref", "DCStatus"), [Is].EqualTo("PO" & N & ",Partial"), "printed")
        Tracking.Dispose()
        ' The item-wise screen is picked through its item box by B's description, not by a
        ' customer.
        Dim Item = Open(Of FormSOproductstatusReport)(frmLogin.FMain.MnuitemPrpductwisetracking, "TextBoxItem", "SO Item B" & N)
        Press(Item, "ButtonLoad")
        Assert.That(Grid(Item, 3, 4, 5, 7, 8, 10), [Is].EqualTo("SO Customer " & N & ",4.00,1.00,Pending,0.00,Pending"), "the item's order line")
        Press(Item, "ButtonShowReport")
        ' DNBalanceQty is what is left to deliver: 4 ordered minus 1 delivered gives 3.
        Assert.That(Printed("Customer_Name", "DNBalanceQty"), [Is].EqualTo("SO Customer " & N & ",3.0000"), "printed")
        ' Both the text and the Tag, which holds the picked id, are cleared, so no picked item is
        ' left behind.
        Item.Controls.Find("TextBoxItem", True).First().Text = ""
        Item.Controls.Find("TextBoxItem", True).First().Tag = ""
        Press(Item, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please Select the Item;"), "refused without an item")
        Item.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub QuotationsOpenAndOrdered()
        ClientSession.InMessageLoop(AddressOf QuotationJob)
    End Sub

    Private Shared Sub QuotationJob()
        Dim N = CStr(Now.Ticks)
        LogIn()
        Documents(N)
        Dim Form = Open(Of FormQuotationReport)(frmLogin.FMain.MenuItemQuotationReport, "TextBoxCustomer", "SO Customer " & N)
        ' The order number is read back from the database rather than assumed, because the grid
        ' shows the stored number of the order built on Q1.
        Dim OrderNo = Rows("select Order_No from ELMEVEX_SalesOrder_Hdr where Cust_PO_Ref='PO" & N & "'")
        Press(Form, "ButtonLoad")
        ' Q1 is Ordered because the order lines carry its Quotation_Id. Q2 has no order number and
        ' stays Open.
        Assert.That(Grid(Form, 3, 4, 6, 7, 8, 9), [Is].EqualTo("SO Customer " & N & ",Q1" & N & ",500.00,Approved," & OrderNo & ",Ordered;SO Customer " & N & ",Q2" & N & ",500.00,Not Approved,,Open"),
                    "the ordered and the open quotation")
        Status(Form, "Open")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("RefNo", "Status"), [Is].EqualTo("Q2" & N & ",Open"), "printed, the open one only")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
