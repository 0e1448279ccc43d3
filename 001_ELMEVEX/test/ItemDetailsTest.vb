' The item reports of FormItemDetails, each opened from its menu item with its Tag: Fast Moving Item (the items sold in
' the range, most sold first), Item Stock Report (opening, in, out and on hand per item), Item Wise Ledger Report (the
' item's opening and its purchase and sales lines) and Bill Wise Item Details (a customer's bill lines), from the
' documents the test makes for its own category, item and customer.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ItemDetailsTest

    ''' <summary>Category, unit, item and customer of N; 10 in opening stock (30 days ago), a purchase bill of 5 x 80
    ''' (2 days ago) and a sales bill of 2 x 100 (today), both of that customer, in company 1 branch 1.</summary>
    Friend Shared Sub Documents(ByVal N As String)
        ' NextId builds a subquery giving the table's largest key plus one, or 1 for an empty
        ' table through isnull, so each new row gets an id above every existing one.
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        ' Every name carries N, so this run's category, unit, item and customer are found by name
        ' without meeting rows of earlier runs.
        Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Description,Active) values (" & NextId("ELMEVEX_PRODUCT_CATEGORY_MST", "Category_Id") & ",'CW Cat " & N & "','Y') returning Category_Id")
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Nos" & N & "') returning UOM_Id")
        ' The item takes the category and unit just made by joining on their names, with purchase
        ' rate 80; returning hands back the new id.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,Category_Id,UOM_Id,Purchase_Rate,Active) select " & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
             ",'CWI" & N & "','CW Item " & N & "',C.Category_Id,U.UOM_Id,80,'Y' from ELMEVEX_PRODUCT_CATEGORY_MST C,ELMEVEX_UOM_MST U where C.Category_Description='CW Cat " & N & "' and U.UOM_Description='Nos" & N & "' returning Product_Details_Id")
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Type,Company_Id,Active,Common,Group_Id) select " & NextId("ELMEVEX_CUSTOMER_MST", "Customer_Id") &
             ",'CW Customer " & N & "','',1,'Y',0,Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        ' Ids gives the shared from/where tail: the customer and item of N, plus the header table
        ' as H when one is named. For example, Ids("Elmevex_PurchaseBill_Hdr") adds
        ' ",Elmevex_PurchaseBill_Hdr H" so the detail row can take its header's id.
        Dim Ids = Function(Header As String) " from ELMEVEX_CUSTOMER_MST C,ELMEVEX_Product_Details_Mst P" & If(Header = "", "", "," & Header & " H") &
                                             " where C.Customer_Name='CW Customer " & N & "' and P.ItemCode='CWI" & N & "'"
        ' Opening stock of 10, dated 30 days back in company 1, branch 1, warehouse 0, lies before
        ' every from-date the tests choose.
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Opening_date,Product_Details_Id,UOM_Id,Quantity) select " &
             NextId("ELMEVEX_Branch_Wise_Opening_Balance", "OpeningBal_Id") & ",1,1,0,current_date-30,P.Product_Details_Id,P.UOM_Id,10" & Ids("") & " returning OpeningBal_Id")
        ' The purchase bill names the test's customer as its supplier.
        Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Supplier_Id,Company_Id,Branch_Id,Warehouse_Id) select " & NextId("Elmevex_PurchaseBill_Hdr", "PurId") &
             ",'CWP" & N & "',current_date-2,C.Customer_Id,1,1,0" & Ids("") & " returning PurId")
        ' H.PurNo narrows the header to this run's bill; 5 at 80 gives 400.
        Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,Act_UOM,UOM_Id,Act_Qty,Quantity,Act_Rate,Purchase_Rate,Amount) select " & NextId("Elmevex_PurchaseBill_Dtl", "PurDtlId") &
             ",H.PurId,P.Product_Details_Id,P.UOM_Id,P.UOM_Id,5,5,80,80,400" & Ids("Elmevex_PurchaseBill_Hdr") & " and H.PurNo='CWP" & N & "' returning PurDtlId")
        Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,CBranch_Id,Customer_Id,Branch_Id,Total_Amount,Net_Amount,Created_By) select " &
             NextId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id") & ",0,current_date,'R','CW',1,1,C.Customer_Id,0,200,200,1" & Ids("") & " returning Sales_Bill_Id")
        ' 2 at 100 gives 200, tied to this run's sales header through its customer.
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Act_UOM,Quantity,Act_Qty,Pri_Qty,Rate,Act_Rate,Pri_Rate,Amount) select " &
             NextId("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id") & ",H.Sales_Bill_Id,P.Product_Details_Id,P.UOM_Id,P.UOM_Id,2,2,2,100,100,100,200" & Ids("ELMEVEX_Sales_Bill_Header") & " and H.Customer_Id=C.Customer_Id returning Sales_Bill_Detail_Id")
    End Sub

    ''' <summary>The FormItemDetails that this menu item opens.</summary>
    Private Shared Function Open(ByVal Item As MenuItem) As FormItemDetails
        ' Messages must be empty after the click, so the report opens without any message box.
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        ' Last takes the newest FormItemDetails, since every report menu item opens this same form
        ' type with its own Tag.
        Return frmLogin.FMain.MdiChildren.OfType(Of FormItemDetails).Last()
    End Function

    Private Shared Function Find(ByVal Form As Form, ByVal Name As String) As Object
        Return Form.Controls.Find(Name, True).First()
    End Function

    ''' <summary>Text typed into the box, then Enter (its help picks the one match).</summary>
    Friend Shared Sub Pick(ByVal Box As Control, ByVal Text As String)
        Box.Text = Text
        ' OnKeyDown is protected, so it is invoked by reflection to send Enter as a key press
        ' would, and the box's help then sets Tag.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)}))
        ' Val of an empty Tag is 0, so a Tag above 0 shows a match was taken; the failure text
        ' carries the messages.
        Assert.That(Val(Box.Tag), [Is].GreaterThan(0), Text & " picked " & Messages)
    End Sub

    ''' <summary>The item typed and picked through its multi-pick help (Enter; the one match ticked and taken): its
    ''' id in Tag, its category shown.</summary>
    Private Shared Sub PickItem(ByVal Form As Form, ByVal N As String)
        Dim Box As Control = Find(Form, "TextBoxItem")
        Box.Text = "CW Item " & N
        ' The help lists the item once per warehouse that holds it: the first row is ticked.
        SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True,
                              Sub() Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {New KeyEventArgs(Keys.Enter)})))
        ' The expected value begins with the item id because Messages should be empty there.
        Assert.That(Messages & Box.Tag & "," & Find(Form, "TextBoxCategory").Text,
                    [Is].EqualTo(Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='CWI" & N & "'") & ",CW Cat " & N), "the item picked, its category shown")
    End Sub

    Private Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Find(Form, Button), Button).PerformClick())
    End Sub

    ''' <summary>These cells of the grid's row, joined by ",".</summary>
    Private Shared Function Row(ByVal Form As Form, ByVal Grid As String, ByVal R As Integer, ByVal ParamArray Cols As Integer()) As String
        ' The grid is late-bound: setting Row and Col selects a cell and Text reads it. For
        ' example, Row(Form,"GridFastMoving",1,2,3,4) reads columns 2, 3 and 4 of row 1.
        Dim G As Object = Find(Form, Grid)
        G.Row = R
        Return String.Join(",", Cols.Select(Function(c)
                                                G.Col = c
                                                Return CStr(G.Text)
                                            End Function))
    End Function

    ''' <summary>The viewer's rows (first data source), these columns joined by ",", rows by ";"; the viewer is closed.</summary>
    Friend Shared Function Printed(ByVal ParamArray Columns As String()) As String
        ' Single requires exactly one open viewer; the table is taken before the viewer is
        ' disposed, and disposing it lets the next call find a single viewer again.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table As DataTable = Viewer.ReportViewer1.LocalReport.DataSources.First().Value
        Viewer.Dispose()
        ' Printed("Product_Details_Description","Quantity") gives, for one row, e.g. "CW Item
        ' N,2.0000".
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    <Test>
    Public Sub FastMovingAndStockLoadedAndPrinted()
        ClientSession.InMessageLoop(AddressOf FastMovingJob)
    End Sub

    Private Shared Sub FastMovingJob()
        ' Clock ticks as N make this run's names unique.
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        Dim Form = Open(frmLogin.FMain.MenuItemFastMovingItem)
        Assert.That(Form.Tag, [Is].EqualTo("DailyStockStatement"))
        Pick(Find(Form, "TextBoxCategory"), "CW Cat " & N)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].Empty)
        ' With the dates as the form opens, today's sale of 2 is found; the purchase does not
        ' count as sold.
        Assert.That(Row(Form, "GridFastMoving", 1, 2, 3, 4), [Is].EqualTo("CW Item " & N & ",Nos" & N & ",2.00"), "sold today")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("Product_Details_Description", "Quantity"), [Is].EqualTo("CW Item " & N & ",2.0000"), "printed")
        ' From 20 to 10 days back covers none of the documents, which lie 30, 2 and 0 days back.
        Find(Form, "DateTimePickerFromDate").Value = Today.AddDays(-20)
        Find(Form, "DateTimePickerToDate").Value = Today.AddDays(-10)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing sold then")
        Form.Dispose()

        Form = Open(frmLogin.FMain.MenuItemStockDetail)
        Pick(Find(Form, "TextBoxCategory"), "CW Cat " & N)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].Empty)
        ' Columns 2, 3, 5, 6, 7 and 10 give item, opening 10, in 5, out 2, on hand 10 + 5 - 2 = 13
        ' with its unit, and value 13 x 80 = 1040.
        Assert.That(Row(Form, "GridStockDtls", 1, 2, 3, 5, 6, 7, 10), [Is].EqualTo("CW Item " & N & ",10,5,2,13 Nos" & N & ",1040"), "10 + 5 - 2 on hand at 80")
        Press(Form, "ButtonShowReport")
        Assert.That(Printed("Product_Details_Description", "Qty_On_Hand"), [Is].EqualTo("CW Item " & N & ",13.0000"), "printed")
        ' With negative stock asked for, the item with 13 on hand drops out.
        Find(Form, "cbNegativeStock").Checked = True
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no negative stock")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ItemLedgerOpeningAndLines()
        ClientSession.InMessageLoop(AddressOf LedgerJob)
    End Sub

    Private Shared Sub LedgerJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        ' A debit note of yesterday sends 1 x 80 back to the supplier.
        Rows("insert into ELMEVEX_MaterialReturn_Header (Return_Id,Mr_No,Mr_Date,Supp_Id,Company_Id,Branch_Id,WareHouse_Id) select (select isnull(max(Return_Id),0)+1 from ELMEVEX_MaterialReturn_Header)," &
             "77,current_date-1,Customer_Id,1,1,0 from ELMEVEX_CUSTOMER_MST where Customer_Name='CW Customer " & N & "' returning Return_Id")
        ' The return line of 1 at 80 joins its header through the supplier of N.
        Rows("insert into ELMEVEX_MaterialReturn_Detail (Return_Dtl_Id,Return_Id,Product_Details_Id,Act_UOM,UOM_Id,Return_Qty,Rate,Amount) select (select isnull(max(Return_Dtl_Id),0)+1 from ELMEVEX_MaterialReturn_Detail)," &
             "H.Return_Id,P.Product_Details_Id,P.UOM_Id,P.UOM_Id,1,80,80 from ELMEVEX_MaterialReturn_Header H,ELMEVEX_CUSTOMER_MST C,ELMEVEX_Product_Details_Mst P" &
             " where H.Supp_Id=C.Customer_Id and C.Customer_Name='CW Customer " & N & "' and P.ItemCode='CWI" & N & "' returning Return_Dtl_Id")
        LogIn()
        Dim Form = Open(frmLogin.FMain.MenuItemItemWiseLedgerReport)
        Assert.That(Form.Tag, [Is].EqualTo("ItemLedger"))
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please Select Item Name;"), "an item is needed")
        PickItem(Form, N)
        ' From 10 days back, the opening dated 30 days back falls before the range and is shown as
        ' the opening 10; the purchase, the debit note and the sale follow as rows 2, 3 and 4 in
        ' date order.
        Find(Form, "DateTimePickerFromDate").Value = Today.AddDays(-10)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].Empty)
        Assert.That(Row(Form, "GridLedgerIW", 1, 6, 8), [Is].EqualTo("10.00,Nos" & N), "the opening before the from-date")
        Assert.That(Row(Form, "GridLedgerIW", 2, 1, 2, 4, 6, 10), [Is].EqualTo("Purchase,CW Customer " & N & ",CWP" & N & ",5,400"))
        Assert.That(Row(Form, "GridLedgerIW", 3, 1, 4, 6, 7, 11), [Is].EqualTo("Debit,77,,1,80"), "the debit note goes out")
        Assert.That(Row(Form, "GridLedgerIW", 4, 1, 2, 5, 7, 11), [Is].EqualTo("Sales,CW Customer " & N & "," & Format(Today, "dd/MM/yyyy") & ",2,200"))
        ' Row 6 holds the totals: in 5, out 1 + 2 = 3, values 400 and 80 + 200 = 280.
        Assert.That(Row(Form, "GridLedgerIW", 6, 6, 7, 10, 11), [Is].EqualTo("5.00,3.00,400.00,280.00"), "totals")
        ' Show writes the grid with its heading to the HTML file, then opens it with Excel.exe (none on this machine).
        Press(Form, "ButtonShowReport")
        Assert.That(IO.File.ReadAllText(HtmlFilePath_For_Write_FileName), Does.Contain("Item Wise Ledger Report").And.Contains("CWP" & N), "exported")
        ' From today, the opening becomes 10 + 5 - 1 = 14, and the sale of today stays a line.
        Find(Form, "DateTimePickerFromDate").Value = Today
        Press(Form, "ButtonLoad")
        Assert.That(Row(Form, "GridLedgerIW", 1, 6), [Is].EqualTo("14.00"), "the purchase and the debit note are in the opening now")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub BillWiseItemDetailsOfACustomer()
        ClientSession.InMessageLoop(AddressOf BillWiseJob)
    End Sub

    Private Shared Sub BillWiseJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        Dim Form = Open(frmLogin.FMain.MnubillwiseItemDtls)
        Assert.That(Form.Tag, [Is].EqualTo("BillWiseItemDetails"))
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].EqualTo("Please Select ledger Name;"), "a customer is needed")
        Pick(Find(Form, "TextBoxCustomer"), "CW Customer " & N)
        Press(Form, "ButtonLoad")
        Assert.That(Messages, [Is].Empty)
        ' Columns 2, 4, 5, 6 and 7 give the bill date, the item, quantity 2, rate 100 and amount
        ' 200.
        Assert.That(Row(Form, "GrdItemWiseCusDtls", 1, 2, 4, 5, 6, 7), [Is].EqualTo(Format(Today, "dd/MM/yyyy") & ",CW Item " & N & ",2,100,200"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
