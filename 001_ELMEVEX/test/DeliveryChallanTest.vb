' The delivery challan job: Inventory > Delivery Challan opens FormDeliveryChellan (Tag "R"), which saves a general
' challan through DeliveryChellanSave into ELMEVEX_Delivery_Chellan_Header/_Detail (the goods leave the challan's
' warehouse: stock out), finds it again through ELMEVEX_DeliveryChellanHelp and prints it through
' USP_Delivery_Challan_Details_Report; a challan without customer or lines is refused. The right-click menu's twin opens it too.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Windows Forms controls and message boxes need a single-threaded apartment, so the fixture runs
''' its tests on an STA thread.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DeliveryChallanTest

    <Test>
    Public Sub DeliveryChallanSaveFindPrintRefuse()
        ' The job is passed to ClientSession.InMessageLoop as a delegate, and the test passes or
        ' fails by the asserts inside DeliveryChallanJob.
        ClientSession.InMessageLoop(AddressOf DeliveryChallanJob)
    End Sub

    Private Shared Sub DeliveryChallanJob()
        LogIn()
        ' Now.Ticks gives a name that differs from run to run. Every later query filtered by this
        ' customer, item or store then finds only the rows this run created.
        Dim Name = "DC " & Now.Ticks
        Dim Customer = SalesOrderTest.NewCustomer(Name)
        ' NewStoreAndItem answers "store,product" ids in that order. Both are reused in the SQL
        ' checks and the stock checks below.
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Store = Ids(0), Prod = Ids(1)
        ' The sales rate of 50 is the rate the picked product brings into the line. With 3
        ' delivered, the stored total is 3 × 50 = 150.
        Rows("update ELMEVEX_Product_Details_MST set Sales_Rate=50 where Product_Details_Id=" & Prod & " returning Product_Details_Id")

        frmLogin.FMain.MenuItemDeliveryChallan.PerformClick()
        ' Single fails the job if the menu click opened no challan form, or more than one.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryChellan).Single()
        ' The search covers the whole control tree (True) and takes the first match by name. First
        ' throws when no control has that name.
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim CustomerBox = Find("TextBoxName"), StoreBox = Find("TxtWarehouse"), Number = Find("TextboxDCNo")
        ' Grid is typed Object, so SetActiveCell, Row, Col and Text are bound late, without
        ' referring to the grid's own type.
        Dim Grid As Object = Find("GridDetails")

        ' Add and then Save with nothing filled in: the customer check is the first refusal.
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Customer;"), "no customer: refused")
        CustomerBox.Text = Name : ItemReceiptTest.Press(CustomerBox, Keys.Return)
        StoreBox.Text = Name & " store" : ItemReceiptTest.Press(StoreBox, Keys.Return)
        ' The Return in each box runs its help, which leaves the chosen id in the box's Tag.
        Assert.That(CustomerBox.Tag & "," & StoreBox.Tag, [Is].EqualTo(Customer & "," & Store), "customer and warehouse picked by their helps")
        ClickToolbar(Form, "Save")
        ' With customer and warehouse set, the next refusal is the empty grid.
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"), "no line: refused")

        ' One line: the product picked by its help in the product column, then 3 delivered at its sales rate 50.
        Grid.SetActiveCell(6, 1) : Grid.Row = 1 : Grid.Col = 6 : Grid.Text = Name & " item"
        ItemReceiptTest.Press(Grid, Keys.Return)
        ' Column 21 is the quantity column, as the stored Quantity of 3 shows below.
        Grid.Row = 1 : Grid.Col = 21 : Grid.Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The header joined to its single detail row comes back as one comma string: index 0 is
        ' the id and index 1 is the number.
        Dim Stored = Rows("select H.Delivery_Chellan_Id,H.Delivery_Chellan_No,H.Type,H.Warehouse_Id,H.Total_Amount,D.Product_Details_Id,D.Quantity,D.Rate,D.Amount" &
                          " from ELMEVEX_Delivery_Chellan_Header as H inner join ELMEVEX_Delivery_Chellan_Detail as D on D.Delivery_Chellan_Id=H.Delivery_Chellan_Id where H.Customer_Id=" & Customer).Split(","c)
        ' Skip(2) drops the id and number the server assigns. The rest is type R, the warehouse,
        ' total 150 (3 × 50), the product, quantity 3, rate 50 and amount 150.
        Assert.That(String.Join(",", Stored.Skip(2)), [Is].EqualTo("R," & Store & ",150.0000," & Prod & ",3.0000,50.0000,150.0000"), "header and its line")
        ' The expected -3 after 3 delivered means the new item held nothing in the new store
        ' before the challan.
        Assert.That(ItemReceiptTest.Stock(Prod, Store), [Is].EqualTo("-3.0000"), "stock out")
        ' After the save, the number box carries the stored id in its Tag and the challan number
        ' in its Text.
        Assert.That(Number.Tag & "," & Number.Text, [Is].EqualTo(Stored(0) & "," & Stored(1)), "number shown")

        ' After Mode, the challan number is typed and Help is clicked, and the form is refilled
        ' from the stored challan.
        ClickToolbar(Form, "Mode")
        Number.Text = Stored(1)
        ClickToolbar(Form, "Help")
        ' Row 1, column 6 is selected so that Grid.Text reads the product of the loaded line.
        Grid.Row = 1 : Grid.Col = 6
        ' The screen shows the total with two decimals (150.00), where the table holds four.
        Assert.That(Number.Tag & "," & CustomerBox.Text & "," & StoreBox.Text & "," & Grid.Text & "," & Find("TextBoxTotalAmount").Text,
                    [Is].EqualTo(Stored(0) & "," & Name & "," & Name & " store," & Name & " item,150.00"), "found again by the help, with its line")

        ClickToolbar(Form, "Print")
        ' Print is expected to open exactly one report viewer; Single fails otherwise.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The data source is taken before the viewer is disposed. Single also requires the report
        ' to have exactly one source.
        Dim Source = Viewer.ReportViewer1.LocalReport.DataSources.Single()
        Viewer.Dispose()
        ' The expected source name joins the report's dataset and the procedure name. Each printed
        ' row gives one line's description and quantity.
        Assert.That(Source.Name & ":" & String.Join(";", Source.Value.Rows.Cast(Of DataRow).Select(Function(r) r("Product_Details_Description") & "," & r("Quantity"))),
                    [Is].EqualTo("Delivery_Challan_Report_USP_Delivery_Challan_Details_Report:" & Name & " item,3.0000"), "printed")

        ClickToolbar(Form, "Edit")
        ' The quantity is changed from 3 to 2 on the same line.
        Grid.Row = 1 : Grid.Col = 21 : Grid.Text = "2"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' string_agg joins every stored quantity of the challan, so an old line left behind would
        ' show up as a second value. The stock moving from -3 to -2 shows the edit replaces the
        ' first stock out instead of adding to it.
        Assert.That(Rows("select string_agg(Quantity::text, ';') from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id=" & Stored(0)) & "," & ItemReceiptTest.Stock(Prod, Store),
                    [Is].EqualTo("2.0000,-2.0000"), "edited: its line stored again, the stock with it")
        ClickToolbar(Form, "Delete")
        ' The delete first asks for confirmation, whose text is expected ahead of Record Deleted.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete, the header count and the stock are both 0: the 2 delivered are back.
        Assert.That(Rows("select count(*) from ELMEVEX_Delivery_Chellan_Header where Delivery_Chellan_Id=" & Stored(0)) & "," & ItemReceiptTest.Stock(Prod, Store), [Is].EqualTo("0,0"), "gone with its stock")
        ' The form is disposed first, so the count of 1 below can only come from the second menu
        ' item opening a new form.
        Form.Dispose()

        frmLogin.FMain.Other_DeliveryChellan_ToolStripMenuItem.PerformClick()
        Assert.That(frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryChellan).Count, [Is].EqualTo(1), "the right-click twin opens it")
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>A key pressed in a control of the form as Windows Forms hands it on: to the form's KeyDown first where the
    ''' form previews keys, then to the control's; message boxes answered.</summary>
    Friend Shared Sub Keyed(ByVal Form As Form, ByVal Target As Control, ByVal Key As Keys)
        ' OnKeyDown is protected on Control, so reflection is used to reach it. Invoking it raises
        ' the KeyDown handlers as a real key press would.
        Dim OnKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' The same event args go to the form and then to the control, so Handled set by the form
        ' keeps the key from the control.
        Dim e As New KeyEventArgs(Key)
        ' The key handling runs inside Answering, so message boxes it raises get answered.
        Answering(Sub()
                      If Form.KeyPreview Then OnKeyDown.Invoke(Form, {e})
                      If Not e.Handled Then OnKeyDown.Invoke(Target, {e})
                  End Sub)
    End Sub

    <Test>
    Public Sub AltKeysDriveTheToolbar()
        ClientSession.InMessageLoop(AddressOf AltKeysJob)
    End Sub

    ''' <summary>Alt+N starts a challan, Alt+S saves it, Alt+C clears the screen, Alt+H finds it again and Alt+D deletes it, each typed in a box.</summary>
    Private Shared Sub AltKeysJob()
        LogIn()
        Dim Name = "DCAlt " & Now.Ticks
        Dim Customer = SalesOrderTest.NewCustomer(Name)
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c)
        frmLogin.FMain.MenuItemDeliveryChallan.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryChellan).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim CustomerBox = Find("TextBoxName"), StoreBox = Find("TxtWarehouse"), Number = Find("TextboxDCNo")
        Dim Grid As Object = Find("GridDetails")

        ' Alt+N is sent through the number box. It reaches the form's handlers only if the form
        ' previews keys.
        Keyed(Form, Number, Keys.Alt Or Keys.N)
        ' F2 in a box picks its record by the typed name, like the Return used in the first job.
        CustomerBox.Text = Name : Keyed(Form, CustomerBox, Keys.F2)
        StoreBox.Text = Name & " store" : Keyed(Form, StoreBox, Keys.F2)
        Grid.SetActiveCell(6, 1) : Grid.Row = 1 : Grid.Col = 6 : Grid.Text = Name & " item"
        ItemReceiptTest.Press(Grid, Keys.Return)
        Grid.Row = 1 : Grid.Col = 21 : Grid.Text = "2"
        ' Alt+S is typed in the store box, not on the toolbar, to show that the form-level keys
        ' work from any box.
        Keyed(Form, StoreBox, Keys.Alt Or Keys.S)
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Rows("select H.Delivery_Chellan_Id,H.Delivery_Chellan_No,H.Warehouse_Id,D.Product_Details_Id,D.Quantity from ELMEVEX_Delivery_Chellan_Header as H" &
                          " inner join ELMEVEX_Delivery_Chellan_Detail as D on D.Delivery_Chellan_Id=H.Delivery_Chellan_Id where H.Customer_Id=" & Customer).Split(","c)
        ' Skip(2) leaves warehouse, product and quantity, which must match the new store, the new
        ' item and the 2 entered.
        Assert.That(String.Join(",", Stored.Skip(2)), [Is].EqualTo(Ids(0) & "," & Ids(1) & ",2.0000"), "saved by Alt+S")

        Keyed(Form, CustomerBox, Keys.Alt Or Keys.C)
        ' Only the cancel message is expected, followed by an empty customer box: Alt+C cleared
        ' the screen.
        Assert.That(Messages & CustomerBox.Text, [Is].EqualTo(Global_StrCancelMessage & ";"), "cleared by Alt+C")
        Number.Text = Stored(1)
        ' Alt+H runs the help on the typed number and reloads the challan with its id and
        ' customer.
        Keyed(Form, Number, Keys.Alt Or Keys.H)
        Assert.That(Number.Tag & "," & CustomerBox.Text, [Is].EqualTo(Stored(0) & "," & Name), "found again by Alt+H")
        Keyed(Form, Number, Keys.Alt Or Keys.D)
        ' Alt+D must confirm, delete and leave no header with that id.
        Assert.That(Messages & Rows("select count(*) from ELMEVEX_Delivery_Chellan_Header where Delivery_Chellan_Id=" & Stored(0)), [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;0"), "deleted by Alt+D")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ChallanFromSalesOrderDeliversItsLine()
        ClientSession.InMessageLoop(AddressOf FromOrderJob)
    End Sub

    ''' <summary>An approved order of 4 at 60 for the customer: the challan from sales orders lists its line, delivers 3, which the order line counts.</summary>
    Private Shared Sub FromOrderJob()
        LogIn()
        Dim Name = "DCSO " & Now.Ticks
        Dim Customer = SalesOrderTest.NewCustomer(Name)
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Store = Ids(0), Prod = Ids(1)
        ' The order is inserted straight into the table with the next id (max + 1), approved
        ' ('Y'), and net 240 = 4 × 60.
        Dim Order = Rows("insert into ELMEVEX_SalesOrder_Hdr (Order_Id,Order_Date,Company_Id,CBranch_Id,Customer_Id,Net_Amount,Approve) select coalesce(max(Order_Id),0)+1,current_date," &
                         gblCompId & "," & gblBranchId & "," & Customer & ",240,'Y' from ELMEVEX_SalesOrder_Hdr returning Order_Id")
        ' One order line of 4 at 60. All three UOM columns take the product's own UOM, and the
        ' line's id is returned for the checks below.
        Dim Line = Rows("insert into ELMEVEX_SalesOrder_Dtl (Order_Dtl_ID,Order_Id,Product_Id,UOM_Id,Act_UOM,Pri_UOM,Order_Qty,Act_Qty,Rate,Act_Rate)" &
                        " select (select coalesce(max(Order_Dtl_ID),0)+1 from ELMEVEX_SalesOrder_Dtl)," & Order & "," & Prod & ",UOM_Id,UOM_Id,UOM_Id,4,4,60,60" &
                        " from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & " returning Order_Dtl_ID")

        frmLogin.FMain.MenuItemDeliveryChallan.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryChellan).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("TextBoxName").Text = Name : ItemReceiptTest.Press(Find("TextBoxName"), Keys.Return)
        Find("TxtWarehouse").Text = Name & " store" : ItemReceiptTest.Press(Find("TxtWarehouse"), Keys.Return)
        ' Index 1 switches the challan to the from-sales-order kind, which fills its lines from
        ' the customer's orders.
        CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 1
        Grid.SetActiveCell(3, 1)
        ' A Return in column 3 of the first row lists the customer's open order lines into the
        ' grid.
        ItemReceiptTest.Press(Grid, Keys.Return)
        Grid.Row = 1 : Grid.Col = 6
        Dim Listed = Grid.Text
        Grid.Col = 21
        ' The listed quantity is the whole open 4.00, because nothing of the order has been
        ' delivered yet.
        Assert.That(Listed & "," & Grid.Text, [Is].EqualTo(Name & " item,4.00"), "the order's open line, all of it to deliver")
        Grid.Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' The detail keeps the order and order line it came from, and the order's rate of 60. The
        ' header is marked From SO.
        Assert.That(Rows("select D.Order_Id,D.Order_Dtl_ID,D.Quantity,D.Rate,H.DeliveryNote from ELMEVEX_Delivery_Chellan_Detail as D inner join ELMEVEX_Delivery_Chellan_Header as H" &
                         " on H.Delivery_Chellan_Id=D.Delivery_Chellan_Id where H.Customer_Id=" & Customer), [Is].EqualTo(Order & "," & Line & ",3.0000,60.0000,From SO"))
        ' Update_DC_Qty of 3 records the part of the order line now delivered. The stock falls by
        ' the same 3.
        Assert.That(Rows("select Update_DC_Qty from ELMEVEX_SalesOrder_Dtl where Order_Dtl_ID=" & Line) & "," & ItemReceiptTest.Stock(Prod, Store), [Is].EqualTo("3.0000,-3.0000"),
                    "counted on the order line, stock out")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
