' The item receipt job: Purchase > Item Receipt opens FormPurchaseReceipt, which saves a general receipt through
' POReceiptSave into ELMEVEX_PURCHASE_RECEIPT_HEADER/_DETAIL (the goods come into the receipt's warehouse: stock in),
' finds it again through ELMEVEX_POReceiptHelp and deletes it (the stock goes with it); a receipt without supplier or
' lines is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ItemReceiptTest

    ''' <summary>A key pressed in a control (text box or grid), its message boxes answered.</summary>
    Friend Shared Sub Press(ByVal Target As Control, ByVal Key As Keys)
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {New KeyEventArgs(Key)}))
    End Sub

    ''' <summary>A warehouse and a product of this company, named after Name; returns "warehouse id,product id".</summary>
    Friend Shared Function NewStoreAndItem(ByVal Name As String) As String
        Return Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active) select coalesce(max(Warehouse_Id),0)+1,'" & Name & " store'," & gblCompId &
                    ",'Y' from ELMEVEX_COMPANY_WAREHOUSE returning Warehouse_Id") & "," &
               Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,Category_Id,UOM_Id,Purchase_Rate,Active)" &
                    " select coalesce(max(Product_Details_Id),0)+1,'" & Name & " item','R" & Now.Ticks Mod 100000 & "',(select min(Category_Id) from ELMEVEX_PRODUCT_CATEGORY_MST)," &
                    "(select min(UOM_Id) from ELMEVEX_UOM_MST),40,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
    End Function

    ''' <summary>The product's GST at Rate (its tax row, CGST and SGST half each) and the company's CGST and SGST ledgers of
    ''' half the rate and IGST ledger of the rate, named after Name.</summary>
    Private Shared Sub Taxed(ByVal Name As String, ByVal Prod As String, ByVal Rate As Double)
        Rows("update ELMEVEX_Product_Details_MST set CGSTPer=" & Rate / 2 & ",SGSTPer=" & Rate / 2 & ",Tax_Id=" & Rows("insert into ELMEVEX_TAX_MST (Tax_Id,Tax_Description,Tax_Percentage) select coalesce(max(Tax_Id),0)+1,'GST " &
             Rate & " " & Name & "'," & Rate & " from ELMEVEX_TAX_MST returning Tax_Id") & " where Product_Details_Id=" & Prod & " returning Product_Details_Id")
        For Each Tax In {"CGST " & Rate / 2, "SGST " & Rate / 2, "IGST " & Rate}
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Group_Id,TaxCat,TaxPer,Common) select coalesce(max(Customer_Id),0)+1,'" & Tax & "% " & Name & "'," &
                 gblCompId & ",'Y',23,'" & Tax.Replace(" ", "',") & ",'0' from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Next
    End Sub

    Friend Shared Function Stock(ByVal Product As String, ByVal Warehouse As String) As String
        Return Rows("select coalesce(sum(Stock),0) from ELMEVEX_Stock_Warehouse where Product_Details_Id=" & Product & " and WarehouseId=" & Warehouse)
    End Function

    <Test>
    Public Sub ItemReceiptSaveFindDeleteRefuse()
        ClientSession.InMessageLoop(AddressOf ItemReceiptJob)
    End Sub

    Private Shared Sub ItemReceiptJob()
        LogIn()
        Dim Name = "IR " & Now.Ticks
        Dim Supplier = Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=23 where Customer_Id=" & SalesOrderTest.NewCustomer(Name) & " returning Customer_Id")
        Dim Ids = NewStoreAndItem(Name).Split(","c), Store = Ids(0), Prod = Ids(1)
        Taxed(Name, Prod, 18)

        frmLogin.FMain.MenuItemMaterialReceipt.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseReceipt).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim SupplierBox = Find("TextBoxsupplierName"), StoreBox = Find("TxtWarehouse"), Number = Find("TextboxGRNo")
        Dim Grid As Object = Find("GridDetails")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Supplier;"), "no supplier: refused")
        SupplierBox.Text = Name : Press(SupplierBox, Keys.Return)
        StoreBox.Text = Name & " store" : Press(StoreBox, Keys.Return)
        Assert.That(SupplierBox.Tag & "," & StoreBox.Tag, [Is].EqualTo(Supplier & "," & Store), "supplier and warehouse picked by their helps")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Product Details;"), "no line: refused")

        ' One line: the product picked by its help in the product column, with its GST 18% split (CGST, SGST, IGST % and their
        ' ledgers, without which no tax is charged), then 5 received at its purchase rate 40.
        Grid.SetActiveCell(6, 1) : Grid.Row = 1 : Grid.Col = 6 : Grid.Text = Name & " item"
        Press(Grid, Keys.Return)
        Assert.That(String.Join(",", {26, 29, 31, 33}.Select(Function(c) SalesBillTest.Cell(Grid, c, 1))), [Is].EqualTo("18.00,9.00,9.00,18.00"), "the product's GST split")
        Grid.Row = 1 : Grid.Col = 13 : Grid.Text = "5"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Stored = Rows("select H.PO_Receipt_Id,H.PO_Receipt_No,H.Warehouse_Id,H.Total_Amount,H.VAT_Amount,H.SGSTAmt,H.Net_Amount,D.Product_Details_Id,D.Received_Quantity,D.Purchase_Rate,D.Amount,D.VAT_Percentage,D.SGSTPer,D.IGSTPer" &
                          " from ELMEVEX_PURCHASE_RECEIPT_HEADER as H inner join ELMEVEX_PURCHASE_RECEIPT_DETAIL as D on D.PO_Receipt_Id=H.PO_Receipt_Id where H.Supplier_Id=" & Supplier).Split(","c)
        Assert.That(String.Join(",", Stored.Skip(2)), [Is].EqualTo(Store & ",200.0000,18.0000,18.0000,236.0000," & Prod & ",5.0000,40.0000,200.0000,9.0000,9.0000,18.0000"), "header and its line, with CGST and SGST 9%")
        Assert.That(Stock(Prod, Store), [Is].EqualTo("5.0000"), "stock in")

        ClickToolbar(Form, "Mode")
        Number.Text = Stored(1)
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 6
        Assert.That(Number.Tag & "," & SupplierBox.Text & "," & StoreBox.Text & "," & Grid.Text & "," & Find("TextBoxNetAmount").Text,
                    [Is].EqualTo(Stored(0) & "," & Name & "," & Name & " store," & Name & " item,236.00"), "found again by the help, with its line")

        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select count(*) from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Id=" & Stored(0)) & "," & Stock(Prod, Store), [Is].EqualTo("0,0"), "gone with its stock")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub FractionalGstKeepsItsHalves()
        ClientSession.InMessageLoop(AddressOf FractionJob)
    End Sub

    ''' <summary>
    ''' A product at GST 1.5%: its line splits into CGST and SGST 0.75% and IGST 1.5%, on entry and as the saved receipt is
    ''' shown again and saved unchanged: 5 x 40 = 200, CGST and SGST 1.50 each, net 203.
    ''' </summary>
    Private Shared Sub FractionJob()
        LogIn()
        Dim Name = "IRF " & Now.Ticks
        Dim Supplier = Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=23 where Customer_Id=" & SalesOrderTest.NewCustomer(Name) & " returning Customer_Id")
        Taxed(Name, NewStoreAndItem(Name).Split(","c)(1), 1.5)
        frmLogin.FMain.MenuItemMaterialReceipt.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseReceipt).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("TextBoxsupplierName").Text = Name : Press(Find("TextBoxsupplierName"), Keys.Return)
        Find("TxtWarehouse").Text = Name & " store" : Press(Find("TxtWarehouse"), Keys.Return)
        Grid.SetActiveCell(6, 1) : Grid.Row = 1 : Grid.Col = 6 : Grid.Text = Name & " item"
        Press(Grid, Keys.Return)
        Grid.Row = 1 : Grid.Col = 13 : Grid.Text = "5"
        Dim Stored = Function() Rows("select H.VAT_Amount,H.SGSTAmt,H.Net_Amount,D.VAT_Percentage,D.SGSTPer,D.IGSTPer from ELMEVEX_PURCHASE_RECEIPT_HEADER H" &
                                     " join ELMEVEX_PURCHASE_RECEIPT_DETAIL D on D.PO_Receipt_Id=H.PO_Receipt_Id where H.Supplier_Id=" & Supplier)
        ClickToolbar(Form, "Save")
        Assert.That(Messages & String.Join(",", {26, 29, 31, 33}.Select(Function(c) SalesBillTest.Cell(Grid, c, 1))) & "|" & Stored(),
                    [Is].EqualTo("Record Saved;1.50,0.75,0.75,1.50|1.5000,1.5000,203.0000,0.7500,0.7500,1.5000"), "saved with halves of 1.5 and shown again so")
        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        Assert.That(Messages & Stored(), [Is].EqualTo("Record Saved;1.5000,1.5000,203.0000,0.7500,0.7500,1.5000"), "saved unchanged")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ReceiptAgainstPOTakesWhatIsOpen()
        ClientSession.InMessageLoop(AddressOf POReceiptJob)
    End Sub

    ''' <summary>
    ''' A PO entered on its screen for the supplier, 10 x 30 at 18% and 6 x 15 at 12%: the receipt lists its open lines with
    ''' their GST split and ledgers, refuses 12 of the first, takes 4 of it and the 6: 120 + 90, CGST and SGST 10.80 + 5.40
    ''' each, net 242.40 on its first save; the PO lines count what came. Found again, Edit, Save unchanged keeps every column
    ''' (tax, PO, category); the order received against is not deleted.
    ''' </summary>
    Private Shared Sub POReceiptJob()
        LogIn()
        Dim Name = "IRPO " & Now.Ticks
        Dim Supplier = Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=23 where Customer_Id=" & SalesOrderTest.NewCustomer(Name) & " returning Customer_Id")
        Dim Ids = NewStoreAndItem(Name).Split(","c), Store = Ids(0), Prod = Ids(1), Prod2 = NewStoreAndItem(Name & " B").Split(","c)(1)
        Dim Uom = Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) select coalesce(max(UOM_Id),0)+1,'Nos " & Name & "' from ELMEVEX_UOM_MST returning UOM_Id")
        Dim Category = Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Description,Active) select coalesce(max(Category_Id),0)+1,'Cat " & Name & "','Y' from ELMEVEX_PRODUCT_CATEGORY_MST returning Category_Id")
        Taxed(Name, Prod, 18) : Taxed(Name, Prod2, 12)
        Rows("update ELMEVEX_Product_Details_MST set UOM_Id=" & Uom & ",Category_Id=" & Category & " where Product_Details_Id in (" & Prod & "," & Prod2 & ") returning Product_Details_Id")

        ' The order: both products picked by its product help, 10 at 30 and 6 at 15.
        frmLogin.FMain.MenuItemPurchaseOrder.PerformClick()
        Dim Order = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder).Single()
        Dim OGrid As Object = Order.Controls.Find("GridDetails", True).First()
        ClickToolbar(Order, "Add")
        Order.Controls.Find("TextBoxSupplierName", True).First().Text = Name
        Press(Order.Controls.Find("TextBoxSupplierName", True).First(), Keys.Return)
        OGrid.Col = 4 : OGrid.Row = 1 : OGrid.Text = Name
        OGrid.SetActiveCell(4, 1)
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(i) i.Checked = True), Sub() Press(OGrid, Keys.Return))
        For Row As Integer = 1 To 2
            Dim B = SalesBillTest.Cell(OGrid, 4, Row).EndsWith(" B item")
            OGrid.Col = 9 : OGrid.Text = If(B, "6", "10")
            OGrid.Col = 10 : OGrid.Text = If(B, "15", "30")
        Next
        PurchaseOrderTest.AnsweringOk(Sub() ClickToolbar(Order, "Save"))
        Assert.That(Messages, Does.StartWith("Record Saved;"), "the order")
        For Each f In Application.OpenForms.OfType(Of frmCryReport).ToArray() : f.Dispose() : Next
        Order.Dispose()
        Dim POLines = Rows("select string_agg(D.PO_Detail_Id||'',',' order by D.Rate desc) from ELMEVEX_PO_Detail D join ELMEVEX_PO_Header H on H.PO_Id=D.PO_Id where H.Supplier_Id=" & Supplier).Split(","c)

        frmLogin.FMain.MenuItemMaterialReceipt.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseReceipt).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("TextBoxsupplierName").Text = Name : Press(Find("TextBoxsupplierName"), Keys.Return)
        Find("TxtWarehouse").Text = Name & " store" : Press(Find("TxtWarehouse"), Keys.Return)
        CType(Find("CmbType"), ComboBox).SelectedIndex = 0
        Grid.SetActiveCell(3, 1)
        Press(Grid, Keys.Return)
        ' A line as the grid shows it: product, quantity to come, GST %, then CGST, SGST and IGST % each with its ledger's tax.
        Dim Line = Function(Row As Integer)
                       Dim Text = String.Join(",", {6, 13, 26}.Select(Function(c) SalesBillTest.Cell(Grid, c, Row)))
                       For Each c In {29, 31, 33}
                           Grid.Col = c - 1 : Grid.Row = Row
                           Dim Ledger = Val(Grid.CellTag)
                           Text &= "," & SalesBillTest.Cell(Grid, c, Row) & Rows("select ':'||TaxCat||' '||TaxPer from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Ledger)
                       Next
                       Return Text
                   End Function
        Dim RowA = If(SalesBillTest.Cell(Grid, 6, 1).EndsWith(" B item"), 2, 1)
        Assert.That(Line(RowA) & ";" & Line(3 - RowA), [Is].EqualTo(Name & " item,10.00,18,9.00:CGST 9.0000,9.00:SGST 9.0000,18.00:IGST 18.0000;" &
                                                              Name & " B item,6.00,12,6.00:CGST 6.0000,6.00:SGST 6.0000,12.00:IGST 12.0000"), "the PO's open lines, all to come, with their GST split and ledgers")
        Grid.Row = RowA : Grid.Col = 13 : Grid.Text = "12"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Received Qty Exceeds PO Balance Qty;"), "more than ordered: refused")
        Grid.Row = RowA : Grid.Col = 13 : Grid.Text = "4"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Rows("select H.GRNType,H.Total_Amount,H.VAT_Amount,H.SGSTAmt,H.IGSTAmt,H.Net_Amount,string_agg(concat_ws(' ',D.PO_Detail_Id,D.Received_Quantity,D.Purchase_Rate,D.GSTPer,D.VAT_Percentage," &
                         "D.SGSTPer,D.IGSTPer),';' order by D.Purchase_Rate desc) from ELMEVEX_PURCHASE_RECEIPT_DETAIL as D inner join ELMEVEX_PURCHASE_RECEIPT_HEADER as H on H.PO_Receipt_Id=D.PO_Receipt_Id" &
                         " where H.Supplier_Id=" & Supplier & " group by H.PO_Receipt_Id"),
                    [Is].EqualTo("Receipt Against PO,210.0000,16.2000,16.2000,0.0000,242.4000," & POLines(0) & " 4.0000 30.0000 18.0000 9.0000 9.0000 18.0000;" &
                                 POLines(1) & " 6.0000 15.0000 12.0000 6.0000 6.0000 12.0000"), "4 x 30 + 6 x 15, CGST and SGST 16.20 each, net 242.40, on the first save")
        Dim Counted = Function() Rows("select string_agg(Update_Receipt_Quantity||'',',' order by Rate desc) from ELMEVEX_PO_Detail where PO_Detail_Id in (" & String.Join(",", POLines) & ")") & "," & Stock(Prod, Store)
        Assert.That(Counted(), [Is].EqualTo("4.0000,6.0000,4.0000"), "counted on the PO lines, stock in")
        Grid.Row = RowA : Grid.Col = 37
        Assert.That(Grid.Text, [Is].EqualTo("6.00"), "shown again with 6 still to come")

        ' Found again by its help, Edit, Save unchanged: every column of the receipt and its lines as before, each line still
        ' against its PO and in its item's category, the PO lines counting the same.
        Dim Stored = Function() Rows("select (to_jsonb(H)-'po_receipt_id')::text,string_agg((to_jsonb(D)-'po_receipt_detail_id')::text,';' order by D.Purchase_Rate desc) from ELMEVEX_PURCHASE_RECEIPT_HEADER H" &
                                     " join ELMEVEX_PURCHASE_RECEIPT_DETAIL D on D.PO_Receipt_Id=H.PO_Receipt_Id where H.Supplier_Id=" & Supplier & " group by H.PO_Receipt_Id")
        Dim Saved = Stored(), PO = Rows("select PO_Id||','||PO_No from ELMEVEX_PO_Header where Supplier_Id=" & Supplier).Split(","c)
        Assert.That(Rows("select string_agg(PO_Id||' '||Category_Id,',') from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Detail_Id in (" & String.Join(",", POLines) & ")"),
                    [Is].EqualTo(PO(0) & " " & Category & "," & PO(0) & " " & Category), "received against the PO, in the items' category")
        Dim No = Find("TextboxGRNo").Text
        ClickToolbar(Form, "Mode")
        Find("TextboxGRNo").Text = No
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(), [Is].EqualTo(Saved), "saved unchanged: the same receipt, its tax, PO and categories")
        Assert.That(Counted(), [Is].EqualTo("4.0000,6.0000,4.0000"), "counted once")
        Form.Dispose()

        ' The order received against, found on its screen: its Delete is refused and it keeps what came.
        frmLogin.FMain.MenuItemPurchaseOrder.PerformClick()
        Order = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder).Single()
        Order.Controls.Find("TextboxPoNo", True).First().Text = PO(1)
        ClickToolbar(Order, "Help")
        ClickToolbar(Order, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Error 50002: Item Receipt / Purchase Bill Raised For This Purchase Order;"), "Delete refused")
        Assert.That(Counted(), [Is].EqualTo("4.0000,6.0000,4.0000"), "the order keeps what came")
        Order.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
