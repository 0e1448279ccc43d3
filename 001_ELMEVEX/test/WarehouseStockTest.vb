' Inventory > Warehouse wise Stock opens FormWarehouseStock (Tag "Stock"): the stock of each item in each warehouse of
' the company on a date, from the opening stock and the documents' stock moves, loaded and printed. Item wise Stock,
' Item Stock Value, Item Ledger and Item Return open the item stock report, the item ledger and the debit note register.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment thread, as Windows Forms and the COM-based
''' controls the forms host require.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class WarehouseStockTest

    ''' <summary>Item WSI N (unit, purchase rate 80) and warehouses "WS A N" and "WS B N" of company 1: 10 in opening
    ''' stock in A (30 days ago), a purchase bill of 5 into B (2 days ago), a sales bill of 2 out of A (today).</summary>
    Private Shared Sub Documents(ByVal N As String)
        ' Builds a subquery that yields one more than the largest key in the table, or 1 when the
        ' table is empty through isnull(...,0); with keys 3 and 7 present it gives 8. It is
        ' evaluated inside each insert, so every row gets its id from the table as it stands at
        ' that moment.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' N (the tick count) goes into every name and code, so each run's rows are distinct and
        ' the selects below find exactly this run's rows by name.
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Nos" & N & "') returning UOM_Id")
        ' The item takes its unit by joining on the description just inserted; its purchase rate
        ' 80 is the price the stock values asserted later are worked out at.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Purchase_Rate,Active) select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
             ",'WSI" & N & "','WS Item " & N & "',U.UOM_Id,80,'Y' from ELMEVEX_UOM_MST U where U.UOM_Description='Nos" & N & "' returning Product_Details_Id")
        ' Two new warehouses of company 1; since their names carry N, the joins below that match
        ' on name see only these two.
        For Each W In {"A", "B"}
            Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active) values (" & NextId("ELMEVEX_COMPANY_WAREHOUSE", "Warehouse_Id") & ",'WS " & W & " " & N & "',1,'Y') returning Warehouse_Id")
        Next
        ' A shared FROM and WHERE tail that stops inside the warehouse-name literal: each caller
        ' appends "A N'" or "B N'", which picks the warehouse and closes the quote.
        Dim Ids = " from ELMEVEX_Product_Details_Mst P,ELMEVEX_COMPANY_WAREHOUSE W where P.ItemCode='WSI" & N & "' and W.Warehouse_Name='WS "
        ' Opening of 10 in warehouse A dated 30 days back, so it counts for a to-date 5 days back
        ' but not for one 40 days back.
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Opening_date,Product_Details_Id,UOM_Id,Quantity) select " &
             NextId("ELMEVEX_Branch_Wise_Opening_Balance", "OpeningBal_Id") & ",1,1,W.Warehouse_Id,current_date-30,P.Product_Details_Id,P.UOM_Id,10" & Ids & "A " & N & "' returning OpeningBal_Id")
        ' The purchase header goes into warehouse B two days back; the detail line in the next
        ' insert finds it by the bill number "WSP" & N and brings 5 in at rate 80, amount 400.
        Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Company_Id,Branch_Id,Warehouse_Id) select " & NextId("Elmevex_PurchaseBill_Hdr", "PurId") &
             ",'WSP" & N & "',current_date-2,1,1,W.Warehouse_Id" & Ids & "B " & N & "' returning PurId")
        Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,Act_UOM,UOM_Id,Act_Qty,Quantity,Act_Rate,Purchase_Rate,Amount) select " & NextId("Elmevex_PurchaseBill_Dtl", "PurDtlId") &
             ",H.PurId,P.Product_Details_Id,P.UOM_Id,P.UOM_Id,5,5,80,80,400 from ELMEVEX_Product_Details_Mst P,Elmevex_PurchaseBill_Hdr H where P.ItemCode='WSI" & N & "' and H.PurNo='WSP" & N & "' returning PurDtlId")
        ' Sales bill from warehouse A dated today, so it only shows when the to-date is today; its
        ' detail line takes 2 out.
        Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,CBranch_Id,Warehouse_Id,Branch_Id,Total_Amount,Net_Amount,Created_By) select " &
             NextId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id") & ",0,current_date,'R','WS',1,1,W.Warehouse_Id,0,200,200,1" & Ids & "A " & N & "' returning Sales_Bill_Id")
        ' The Replace turns the tail into a three-table join that adds the sales header matched on
        ' warehouse; because warehouse A is new, the only header it finds is the bill just
        ' inserted.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Act_UOM,Quantity,Act_Qty,Pri_Qty,Rate,Act_Rate,Pri_Rate,Amount) select " &
             NextId("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id") & ",H.Sales_Bill_Id,P.Product_Details_Id,P.UOM_Id,P.UOM_Id,2,2,2,100,100,100,200" & Ids.Replace(" W where", " W,ELMEVEX_Sales_Bill_Header H where H.Warehouse_Id=W.Warehouse_Id and") & "A " & N & "' returning Sales_Bill_Detail_Id")
    End Sub

    ''' <summary>The form of this type that the menu item opens (without an error box).</summary>
    Private Shared Function Open(Of T As Form)(ByVal Item As MenuItem) As T
        ' Messages must stay empty through the click, so an error box shown while the form opens
        ' fails the test here rather than at a later step.
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' The form is looked up among the main window's MDI children by type; Last throws if none
        ' of that type is open.
        Return frmLogin.FMain.MdiChildren.OfType(Of T).Last()
    End Function

    Private Shared Function Find(ByVal Form As Form, ByVal Name As String) As Object
        ' The True argument searches nested containers too; First throws when no control has the
        ' name. The result is Object so callers can read grid properties late-bound.
        Return Form.Controls.Find(Name, True).First()
    End Function

    ''' <summary>Text typed into the box, then Enter (its help picks the one match).</summary>
    Private Shared Sub Pick(ByVal Box As Control, ByVal Text As String)
        Box.Text = Text
        ' OnKeyDown is protected, so it is invoked through reflection to raise the box's KeyDown
        ' handlers as a real Enter key would.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)}))
        ' Joining both values means the check fails only when no message was shown and Val of the
        ' Tag is 0, as with a Tag the help left empty.
        Assert.That(Messages & Val(Box.Tag), [Is].Not.EqualTo("0"), Text & " picked")
    End Sub

    ''' <summary>The item as its help leaves it: its description, its id in Tag.</summary>
    Private Shared Sub SetItem(ByVal Form As Form, ByVal N As String)
        Find(Form, "TextBoxItem").Text = "WS Item " & N
        ' The Tag takes what Rows returns for the item's id, in place of the help's pick, so the
        ' load filters on this run's item.
        Find(Form, "TextBoxItem").Tag = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='WSI" & N & "'")
    End Sub

    ''' <summary>The viewer's rows, these columns joined by ",", rows by ";"; the viewer is closed.</summary>
    Private Shared Function Printed(ByVal ParamArray Columns As String()) As String
        ' Single needs exactly one viewer open; disposing it after reading lets the next print
        ' again find exactly one.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The report's first data source holds the printed rows as a DataTable; a DBNull cell in a
        ' requested column would make CStr below throw.
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Find(Form, Button), Button).PerformClick())
    End Sub

    ''' <summary>The grid's rows (columns 1, 3 and 5 to 9 joined by ","), joined by ";".</summary>
    Private Shared Function Grid(ByVal Form As Form) As String
        ' The grid is read late-bound: setting Row and Col selects a cell, and Text then gives its
        ' shown value.
        Dim G As Object = Find(Form, "GridDtls")
        Dim Got As New List(Of String)
        ' Rows run from 1 to MaxRows; the expected strings below read the chosen columns as
        ' warehouse, item, opening, in, out, closing quantity and closing value.
        For R = 1 To G.MaxRows
            G.Row = R
            Got.Add(String.Join(",", {1, 3, 5, 6, 7, 8, 9}.Select(Function(c)
                                                                     G.Col = c
                                                                     Return CStr(G.Text)
                                                                 End Function)))
        Next
        Return String.Join(";", Got)
    End Function

    <Test>
    Public Sub StockPerWarehouseLoadedPrintedAndRefused()
        ClientSession.InMessageLoop(AddressOf StockJob)
    End Sub

    Private Shared Sub StockJob()
        ' The tick count makes this run's names unique, so rows left by earlier runs don't match.
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        Dim Form = Open(Of FormWarehouseStock)(frmLogin.FMain.MenuItemBranchwiseStock)
        ' The Tag "Stock" is the mode this menu item sets on the form.
        Assert.That(Form.Tag, [Is].EqualTo("Stock"))
        SetItem(Form, N)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].Empty)
        ' Warehouse A: opening 10, in 0, out 2 from today's sale, closing 10 + 0 - 2 = 8, valued 8
        ' × 80 = 640. Warehouse B: in 5 from the purchase, closing 5, valued 5 × 80 = 400.
        Assert.That(Grid(Form), [Is].EqualTo("WS A " & N & ",WS Item " & N & ",10.00,0.00,2.00,8.00,640.00;WS B " & N & ",WS Item " & N & ",0.00,5.00,0.00,5.00,400.00"),
                    "10 - 2 in A, 5 in B, at 80")
        Press(Form, "ButtonShowReport")
        ' The report prints closing stock with four decimals (8.0000), the grid with two; only
        ' warehouse name and stock are compared.
        Assert.That(Printed("Warehouse_Name", "Stock"), [Is].EqualTo("WS A " & N & ",8.0000;WS B " & N & ",5.0000"), "printed")
        ' Picking through the help sets the warehouse Tag, which narrows the next load to B.
        Pick(Find(Form, "TextBoxWarehouse"), "WS B " & N)
        Press(Form, "ButtonLoad")
        Assert.That(Grid(Form), [Is].EqualTo("WS B " & N & ",WS Item " & N & ",0.00,5.00,0.00,5.00,400.00"), "warehouse B alone")
        ' Only the Tag is cleared and the text "WS B N" stays; the next load covering A again
        ' shows that the warehouse filter follows the Tag.
        Find(Form, "TextBoxWarehouse").Tag = ""
        ' Five days back falls after the opening (30 days) but before the purchase (2 days) and
        ' the sale (today). A shows 10 with no moves, valued 10 × 80 = 800, and B, with nothing
        ' yet, has no row.
        Find(Form, "DateTimePickerToDate").Value = Today.AddDays(-5)
        Press(Form, "ButtonLoad")
        Assert.That(Grid(Form), [Is].EqualTo("WS A " & N & ",WS Item " & N & ",10.00,0.00,0.00,10.00,800.00"), "before the bills: the opening alone")
        ' Forty days back is before the opening, so no rows are left and the form reports "Records
        ' Not Found".
        Find(Form, "DateTimePickerToDate").Value = Today.AddDays(-40)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "before the opening")
        ' Both text and Tag are emptied, so the form has no company at all for the next load.
        Find(Form, "TextBoxCompany").Text = ""
        Find(Form, "TextBoxCompany").Tag = ""
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"), "a company is needed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub StockWithoutWarehouseCountsInTheFirstWarehouse()
        ClientSession.InMessageLoop(AddressOf NoWarehouseJob)
    End Sub

    Private Shared Sub NoWarehouseJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        ' A stock move of 3 inward today with WarehouseId 0, that is, in no warehouse; TransId 0
        ' ties it to no document.
        Rows("insert into ELMEVEX_Inventory (TransType,TransId,TransDate,CompanyId,BranchId,WarehouseId,Product_Details_Id,Inward) select 1,0,current_date,1,1,0,Product_Details_Id,3 from ELMEVEX_Product_Details_Mst where ItemCode='WSI" & N & "' returning Inventory_Id")
        ' This is the lowest-id warehouse of company 1, where the form is expected to count moves
        ' without a warehouse; it may belong to an earlier run or another test.
        Dim First = Rows("select Warehouse_Name from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=(select min(Warehouse_Id) from ELMEVEX_COMPANY_WAREHOUSE where Company_Id=1)")
        LogIn()
        Dim Form = Open(Of FormWarehouseStock)(frmLogin.FMain.MenuItemBranchwiseStock)
        SetItem(Form, N)
        Press(Form, "ButtonLoad")
        ' Has.Member is used because the grid also holds this run's A and B rows; the expected row
        ' reads in 3, closing 3, valued 3 × 80 = 240.
        Assert.That(Grid(Form).Split(";"c), Has.Member(First & ",WS Item " & N & ",0.00,3.00,0.00,3.00,240.00"), "the move of no warehouse")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ItemStockItemLedgerAndItemReturnMenuItems()
        ClientSession.InMessageLoop(AddressOf JoinedJob)
    End Sub

    Private Shared Sub JoinedJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        ' Both menu items open the item form in its "StockDetails" mode.
        For Each Item In {frmLogin.FMain.MenuItemItemwiseStock, frmLogin.FMain.MenuItemItemStockValue}
            Dim Stock = Open(Of FormItemDetails)(Item)
            Assert.That(Stock.Tag, [Is].EqualTo("StockDetails"))
            SetItem(Stock, N)
            Press(Stock, "ButtonLoad")
            Dim G As Object = Find(Stock, "GridStockDtls")
            Dim Cells As New List(Of String)
            ' Only the first row is read; it holds this run's item because SetItem filtered the
            ' load to it.
            G.Row = 1
            For c = 1 To G.MaxCols
                G.Col = c : Cells.Add(CStr(G.Text))
            Next
            ' 1040 is the value of the stock on hand: (10 + 5 - 2) × 80 = 13 × 80.
            Assert.That(Cells, Has.Member("WS Item " & N).And.Member("1040"), "the item listed, 10 + 5 - 2 on hand valued at 80")
            Stock.Dispose()
        Next
        ' The item ledger opens the same form type with Tag "ItemLedger"; only the opening is
        ' checked.
        Dim Ledger = Open(Of FormItemDetails)(frmLogin.FMain.MenuItemItemLedger)
        Assert.That(Ledger.Tag, [Is].EqualTo("ItemLedger"))
        Ledger.Dispose()
        Dim Party = SalesOrderTest.NewCustomer("WS Supplier " & N)
        ' Return_Id is computed in the statement as max + 1 (1 on an empty table). Mr_No is
        ' returned for the assertion, and OPurNo "WSR" & N is what the register's fourth column
        ' must show.
        Dim DN = Rows("insert into ELMEVEX_MaterialReturn_Header (Return_Id,Mr_No,Mr_Date,DNType,OPurNo,Company_Id,Supp_Id,Net_Amount) select coalesce(max(Return_Id),0)+1,0,current_date,'NewRef','WSR" & N & "'," &
                      gblCompId & "," & Party & ",236 from ELMEVEX_MaterialReturn_Header returning Mr_No")
        Dim Returns = Open(Of FormPurSalesRtnReport)(frmLogin.FMain.MenuItemMaterialReturnReport)
        ' The supplier Tag is set to the party directly, in place of a help pick, so the register
        ' lists only this new supplier's notes.
        Find(Returns, "TextBoxSupplier").Tag = Party
        Press(Returns, "ButtonShowReport")
        Dim R As Object = Find(Returns, "GridDtls")
        R.Row = 1 : R.Col = 1
        ' Got joins the window caption, the register's row count and the first cell of row 1;
        ' column 4 of the same row is added next.
        Dim Got = Returns.Text & " " & R.MaxRows & ":" & R.Text
        R.Col = 4
        ' Exactly one row is expected for the new supplier, with its note number in column 1 and
        ' the original purchase number in column 4.
        Assert.That(Got & "," & R.Text, [Is].EqualTo("Debit Note Register 1:" & DN & ",WSR" & N), "the item returned to the supplier listed")
        Returns.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
