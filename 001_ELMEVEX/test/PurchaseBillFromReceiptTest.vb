' The purchase invoice made from an item receipt: Purchase > Purchase Invoice, type "Receipt Against PO", the receipt
' picked by the help on the IR No column (ELMEVEX_POReceiptMultiIR_Help: receipts with a line not yet billed in full,
' Act_Qty > BilledQty), its open lines and totals from USP_PURCHASE_RECEIPT_RETRIVE_EDIT_PB, saved through
' PurchaseBillSave: the receipt lines count what was billed (BilledQty, IRUpdatedQty), the goods came with the receipt.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseBillFromReceiptTest

    ''' <summary>
    ''' Runs Job through ClientSession.InMessageLoop on the fixture's STA thread, the threading
    ''' model the WinForms screens require.
    ''' </summary>
    <Test>
    Public Sub BillTakesTheReceiptOnce()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        Dim N = CStr(Now.Ticks)
        ' SalesBillTest.Masters makes this run's masters, which the following queries look up by
        ' name: SB Store, SBI product, Nos UOM, and CGST and SGST 9% ledgers.
        SalesBillTest.Masters(N)
        LogIn()
        Dim Name = "PBIR " & N
        ' The customer made by SalesOrderTest.NewCustomer is moved to group 23 with country India.
        ' The returned Customer_Id filters every receipt and bill query below.
        Dim Supplier = Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=23,Country='India' where Customer_Id=" & SalesOrderTest.NewCustomer(Name) & " returning Customer_Id")
        ' NewStoreAndItem returns a comma list, and its second field is the id of the item named
        ' "<Name> item".
        Dim Prod2 = ItemReceiptTest.NewStoreAndItem(Name).Split(","c)(1)
        Dim Store = Rows("select Warehouse_Id from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Name='SB Store " & N & "'")
        Dim Prod1 = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "'")
        Dim Uom = Rows("select UOM_Id from ELMEVEX_UOM_MST where UOM_Description='Nos" & N & "'")
        Dim Cgst = Rows("select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='CGST 9% " & N & "'")
        Dim Sgst = Rows("select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='SGST 9% " & N & "'")

        ' The order: 4 x SB Item at 80 and 10 x the second item at 40, both with GST 18% (CGST and SGST 9%).
        frmLogin.FMain.MenuItemPurchaseOrder.PerformClick()
        Dim Order = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder).Single()
        Dim OrderGrid As Object = Order.Controls.Find("GridDetails", True).First()
        ClickToolbar(Order, "Add")
        Order.Controls.Find("TextBoxSupplierName", True).First().Text = Name
        ItemReceiptTest.Press(Order.Controls.Find("TextBoxSupplierName", True).First(), Keys.Return)
        ' MaxRows = 2 gives the order exactly two rows. The cells are filled directly, with each
        ' id stored in CellTag, instead of through the helps.
        OrderGrid.MaxRows = 2
        ' Each entry reads "row,product id,name,quantity,rate". Column 16 takes GST 18, columns 18
        ' and 20 take the CGST and SGST ledgers with their ids, and 19 and 21 take 9.00, giving 4
        ' x 80 = 320 and 10 x 40 = 400.
        For Each Line In {"1," & Prod1 & ",SB Item " & N & ",4,80", "2," & Prod2 & "," & Name & " item,10,40"}
            Dim L = Line.Split(","c)
            OrderGrid.Row = Val(L(0)) : OrderGrid.Col = 1 : OrderGrid.Text = "1"
            OrderGrid.Col = 4 : OrderGrid.Text = L(2) : OrderGrid.CellTag = L(1)
            OrderGrid.Col = 8 : OrderGrid.CellTag = Uom
            OrderGrid.Col = 9 : OrderGrid.Text = L(3)
            OrderGrid.Col = 10 : OrderGrid.Text = L(4)
            OrderGrid.Col = 16 : OrderGrid.Text = "18"
            OrderGrid.Col = 18 : OrderGrid.Text = "CGST 9% " & N : OrderGrid.CellTag = Cgst
            OrderGrid.Col = 19 : OrderGrid.Text = "9.00"
            OrderGrid.Col = 20 : OrderGrid.Text = "SGST 9% " & N : OrderGrid.CellTag = Sgst
            OrderGrid.Col = 21 : OrderGrid.Text = "9.00"
        Next
        PurchaseOrderTest.AnsweringOk(Sub() ClickToolbar(Order, "Save"))
        Assert.That(Messages, Does.StartWith("Record Saved;"), "the order")
        For Each f In Application.OpenForms.OfType(Of frmCryReport).ToArray() : f.Dispose() : Next
        Order.Dispose()

        ' The item receipt against it: both lines, all that is open, into the store.
        frmLogin.FMain.MenuItemMaterialReceipt.PerformClick()
        Dim Receipt = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseReceipt).Single()
        Dim RFind = Function(Named As String) Receipt.Controls.Find(Named, True).First()
        Dim RGrid As Object = RFind("GridDetails")
        ClickToolbar(Receipt, "Add")
        RFind("TextBoxsupplierName").Text = Name : ItemReceiptTest.Press(RFind("TextBoxsupplierName"), Keys.Return)
        RFind("TxtWarehouse").Text = "SB Store " & N : ItemReceiptTest.Press(RFind("TxtWarehouse"), Keys.Return)
        ' Type index 0 is set before Enter on column 3. That Enter brings in the supplier's open
        ' order lines in full.
        CType(RFind("CmbType"), ComboBox).SelectedIndex = 0
        RGrid.SetActiveCell(3, 1)
        ItemReceiptTest.Press(RGrid, Keys.Return)
        ClickToolbar(Receipt, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"), "the receipt (the receipt screen, shown again, may find no IGST 18% ledger)")
        Dim ReceiptNo = RFind("TextboxGRNo").Text
        ' Lists each receipt line as product, quantity, rate, amount and GST percentage, then the
        ' header total: 320 + 400 = 720.
        Dim ReceiptLines = "select string_agg(concat_ws(',',D.Product_Details_Id,D.Act_Qty,D.Act_Rate,D.Amount,D.GSTPer),';' order by D.PO_Receipt_Detail_Id)||'|'||min(H.Total_Amount)" &
                           " from ELMEVEX_PURCHASE_RECEIPT_DETAIL D join ELMEVEX_PURCHASE_RECEIPT_HEADER H on H.PO_Receipt_Id=D.PO_Receipt_Id where H.Supplier_Id=" & Supplier
        Assert.That(Rows(ReceiptLines), [Is].EqualTo(Prod1 & ",4.0000,80.0000,320.0000,18.0000;" & Prod2 & ",10.0000,40.0000,400.0000,18.0000|720.0000"))
        Receipt.Dispose()

        ' The bill: the supplier, the store, type Receipt Against PO, the receipt picked on the IR No column, the invoice number.
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
        ' Type index 2 is "Receipt Against PO", as the saved BillType shows. Enter on row 1 of the
        ' IR No column (3) offers this supplier's receipts with unbilled lines and takes them in.
        Dim FromReceipt = Sub()
                              ClickToolbar(Form, "Add")
                              Find("txtLedgerName").Text = Name : SalesBillTest.Press(Find("txtLedgerName"), Keys.Enter)
                              Find("TxtWarehouse").Text = "SB Store " & N : SalesBillTest.Press(Find("TxtWarehouse"), Keys.Enter)
                              CType(Find("CmbType"), ComboBox).SelectedIndex = 2
                              Grid.SetActiveCell(3, 1)
                              SalesBillTest.Press(Grid, Keys.Enter)
                          End Sub
        FromReceipt()
        ' An empty Messages means the help found the receipt and raised no message box.
        Assert.That(Messages, [Is].Empty, "the receipt picked")
        Find("txtPINo").Text = "INV" & N
        ' 720 plus CGST and SGST 9% of 720 = 64.80 each gives 849.60. With no currency chosen the
        ' rate is 1, so the AED gross equals the gross of 720.00.
        Assert.That(Find("txtNetAmt").Text & "," & Find("txtExRate").Text & "," & Find("txtAmtAED").Text, [Is].EqualTo("849.60,1,720.00"), "320 + 400, CGST 9% and SGST 9%; both lines at the rate 1")
        ClickToolbar(Form, "Save")
        ' The invoice number is typed after the receipt is taken in. The bill number shown after
        ' Save is kept for finding the bill again.
        Dim BillNo = Find("txtPurNo").Text
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        Dim Bill = Rows("select H.PurId from Elmevex_PurchaseBill_Hdr H where H.Supplier_Id=" & Supplier)
        ' For each bill line, in Sl_No order, reads the receipt number, product, Act_Qty and
        ' Quantity, rate, amount, both tax percentages, and the TaxCat of the ledgers in TaxId and
        ' SGSTId.
        Assert.That(Rows("select H.BillType,H.Total_Amount,H.Total_Amount_AED,H.VatAmt,H.SGSTAmt,H.NetAmt,string_agg(concat_ws(',',R.PO_Receipt_No,D.Product_Details_Id,D.Act_Qty,D.Quantity,D.Act_Rate,D.Amount," &
                         "D.VAT_Percentage,D.SGSTPer,(select T.TaxCat||'+'||S.TaxCat from ELMEVEX_CUSTOMER_MST T,ELMEVEX_CUSTOMER_MST S where T.Customer_Id=D.TaxId and S.Customer_Id=D.SGSTId)),';' order by D.Sl_No) from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId=H.PurId" &
                         " join ELMEVEX_PURCHASE_RECEIPT_HEADER R on R.PO_Receipt_Id=D.PO_Receipt_Id where H.PurId=" & Bill & " group by H.PurId"),
                    [Is].EqualTo("Receipt Against PO,720.0000,720.0000,64.8000,64.8000,849.6000," & ReceiptNo & "," & Prod1 & ",4.0000,4.0000,80.0000,320.0000,9.0000,9.0000,CGST+SGST;" &
                                 ReceiptNo & "," & Prod2 & ",10.0000,10.0000,40.0000,400.0000,9.0000,9.0000,CGST+SGST"), "the receipt's lines, with their GST")
        ' BilledQty and IRUpdatedQty both equal the received 4 and 10, so no part of either
        ' receipt line is left open.
        Assert.That(Rows("select string_agg(D.BilledQty||','||D.IRUpdatedQty,';' order by D.PO_Receipt_Detail_Id) from ELMEVEX_PURCHASE_RECEIPT_DETAIL D join ELMEVEX_PURCHASE_RECEIPT_HEADER H" &
                         " on H.PO_Receipt_Id=D.PO_Receipt_Id where H.Supplier_Id=" & Supplier), [Is].EqualTo("4.0000,4.0000;10.0000,10.0000"), "the receipt lines billed in full")
        ' 54 = the 50 of SB Item already in the store plus the 4 received. The bill adds no stock
        ' rows of its own (TransType 11 for this PurId).
        Assert.That(ItemReceiptTest.Stock(Prod1, Store) & "," & ItemReceiptTest.Stock(Prod2, Store) & "," & Rows("select count(*) from ELMEVEX_Inventory where TransType=11 and TransId=" & Bill),
                    [Is].EqualTo("54.0000,10.0000,0"), "stock came with the receipt only (50 of SB Item were there)")

        ' Again: the receipt, billed in full, is no longer offered.
        FromReceipt()
        ' The receipt is billed in full, so the help reports "Records Not Found" and row 1's name
        ' stays empty.
        Assert.That(Messages & SalesBillTest.Cell(Grid, 6, 1), [Is].EqualTo("Records Not Found;"), "nothing left to bill")
        Form.Dispose()

        ' The receipt screen shows the bill raised; the bill found again shows the same.
        frmLogin.FMain.MenuItemMaterialReceipt.PerformClick()
        ' RFind reads the Receipt variable when called, so after this reassignment it searches the
        ' newly opened receipt screen.
        Receipt = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseReceipt).Single()
        RFind("TextboxGRNo").Text = ReceiptNo
        ClickToolbar(Receipt, "Help")
        ' The receipt found by its number shows the caption saying a bill was raised, and the
        ' caption is visible.
        Assert.That(RFind("LabelPaymentCaption").Text & "," & RFind("LabelPaymentCaption").Visible, [Is].EqualTo("Purchase Bill Raised Can't Edit or Delete,True"))
        Receipt.Dispose()
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        ' Find reads the Form variable when called, so it now searches the new screen. Grid must
        ' be looked up again because the earlier one belonged to the disposed form.
        Grid = Find("GridDetails")
        Find("txtPurNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Find("CmbType").Text & "," & Find("txtPINo").Text & "," & Find("txtNetAmt").Text, [Is].EqualTo("Receipt Against PO,INV" & N & ",849.60"), "found again")
        ' For rows 1 and 2, reads the IR No (column 3), name (6), quantity (13) and amount (40).
        ' Both rows show the first receipt's number.
        Assert.That(String.Join(";", {1, 2}.Select(Function(r) SalesBillTest.Cell(Grid, 3, r) & "," & SalesBillTest.Cell(Grid, 6, r) & "," & Val(SalesBillTest.Cell(Grid, 13, r)) & "," & SalesBillTest.Cell(Grid, 40, r))),
                    [Is].EqualTo(ReceiptNo & ",SB Item " & N & ",4,320.00;" & ReceiptNo & "," & Name & " item,10,400.00"))

        ' Deleted, the bill gives the receipt lines back.
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' After the delete, the sums of BilledQty and IRUpdatedQty over this supplier's receipt
        ' lines are back to 0.
        Assert.That(Rows("select sum(D.BilledQty)||','||sum(D.IRUpdatedQty) from ELMEVEX_PURCHASE_RECEIPT_DETAIL D join ELMEVEX_PURCHASE_RECEIPT_HEADER H" &
                         " on H.PO_Receipt_Id=D.PO_Receipt_Id where H.Supplier_Id=" & Supplier), [Is].EqualTo("0.0000,0.0000"), "open again")

        ' Its lines taken in again; then a second receipt, 3 x SB Item, its number typed in the first row's IR No, which holds
        ' a line: its line goes in there and the two lines already on the bill move down, kept.
        FromReceipt()
        frmLogin.FMain.MenuItemMaterialReceipt.PerformClick()
        Receipt = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseReceipt).Single()
        RGrid = RFind("GridDetails")
        ClickToolbar(Receipt, "Add")
        RFind("TextBoxsupplierName").Text = Name : ItemReceiptTest.Press(RFind("TextBoxsupplierName"), Keys.Return)
        RFind("TxtWarehouse").Text = "SB Store " & N : ItemReceiptTest.Press(RFind("TxtWarehouse"), Keys.Return)
        ' This receipt's line is entered by name on column 6 without setting the type, with
        ' quantity 3 in column 13.
        RGrid.SetActiveCell(6, 1) : RGrid.Row = 1 : RGrid.Col = 6 : RGrid.Text = "SB Item " & N
        ItemReceiptTest.Press(RGrid, Keys.Return)
        RGrid.Row = 1 : RGrid.Col = 13 : RGrid.Text = "3"
        ClickToolbar(Receipt, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"), "the second receipt")
        Dim ReceiptNo2 = RFind("TextboxGRNo").Text
        Receipt.Dispose()
        ' The second receipt's number is typed over the IR No of row 1, which already holds a
        ' line, and Enter takes that receipt in.
        Grid.Row = 1 : Grid.Col = 3 : Grid.Text = ReceiptNo2
        Grid.SetActiveCell(3, 1)
        SalesBillTest.Press(Grid, Keys.Enter)
        ' The new line takes row 1, and the first receipt's two lines move down to rows 2 and 3 in
        ' their order.
        Assert.That(String.Join(";", {1, 2, 3}.Select(Function(r) SalesBillTest.Cell(Grid, 6, r))), [Is].EqualTo("SB Item " & N & ";SB Item " & N & ";" & Name & " item"),
                    "the second receipt's line above the first receipt's two")
        ' Disposes the bill screen and frmLogin.FMain, the last forms this job uses.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
