' Purchase > Purchase Invoice, "Against PO" (FormPurchaseBillNew): a purchase order saved through Purchase > Purchase Order
' is picked by the PO help of the bill's PO cell (clsGblSearch.ELMEVEX_ReceiptMultiPO_Help, its lines while IRBilledQty = 0
' and Order_Quantity > BilledQty), its open lines come in through USP_PO_Retrive_PB, and the saved bill raises the PO
' lines' BilledQty (trigger purchase_bill_po_billed_qty); the goods come into stock once, with the bill. The billed order is then no
' longer changed or deleted on its screen (POSave, PODelete).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseBillFromOrderTest

    ''' <summary>
    ''' Runs Job through ClientSession.InMessageLoop. The fixture's STA apartment is the threading
    ''' model the WinForms screens driven by Job require.
    ''' </summary>
    <Test>
    Public Sub BillAgainstPOTakesPartThenTheRest()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    ''' <summary>
    ''' An order of 5 x 80 and 4 x 50 (CGST 9% + SGST 9%) entered on the purchase order screen. A bill against it takes 3 of the
    ''' first line and the second in full: 440 + 39.60 + 39.60 = 519.20; the order's Edit + Save and Delete are then refused;
    ''' a second bill takes the 2 left: 160 + 28.80 = 188.80; then the order is no longer offered. Its delete gives the 2 back.
    ''' </summary>
    Private Shared Sub Job()
        ' The clock ticks make every name of this run unique. Each later query selects by a name
        ' or code ending in N, so rows left by earlier runs never match.
        Dim N = CStr(Now.Ticks)
        ' The second product is a copy of the PB Item row made by Masters, with the next ids (max
        ' + 1), code PBJ N, name "PB Item N B" and purchase rate 50. Its UOM and tax settings are
        ' unchanged, so both order lines carry CGST and SGST 9%.
        PurchaseBillTest.Masters(N)
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,Product_Details_Code,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Purchase_Rate,Active,ServiceType,CheckBoxSerialNo)" &
             " select (select max(Product_Details_Id)+1 from ELMEVEX_Product_Details_Mst),(select max(Product_Details_Code)+1 from ELMEVEX_Product_Details_Mst),'PBJ" & N & "','PB Item " & N & " B'," &
             "UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,50,Active,ServiceType,CheckBoxSerialNo from ELMEVEX_Product_Details_Mst where ItemCode='PBI" & N & "' returning Product_Details_Id")
        LogIn()

        ' Single fails the test unless exactly one purchase order screen is open among the MDI
        ' children.
        frmLogin.FMain.MenuItemPurchaseOrder.PerformClick()
        Dim Order = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder).Single()
        ' The grid is held as Object so its Col, Row, Text and SetActiveCell members are reached
        ' by late binding.
        Dim OGrid As Object = Order.Controls.Find("GridDetails", True).First()
        ClickToolbar(Order, "Add")
        Dim Supplier = Order.Controls.Find("TextBoxSupplierName", True).First()
        Supplier.Text = "PB Supplier " & N
        SalesBillTest.Press(Supplier, Keys.Enter)
        ' "PB Item N" also begins "PB Item N B", so the help offers both products. Every entry is
        ' ticked, and rows 1 and 2 each get one product.
        OGrid.Col = 4 : OGrid.Row = 1 : OGrid.Text = "PB Item " & N
        OGrid.SetActiveCell(4, 1)
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(i) i.Checked = True), Sub() SalesBillTest.Press(OGrid, Keys.Enter))
        For Row As Integer = 1 To 2
            OGrid.Row = Row : OGrid.Col = 4
            Dim Qty = If(OGrid.Text.EndsWith(" B"), "4", "5")
            OGrid.Col = 9 : OGrid.Text = Qty
        Next
        ' AnsweringOk wraps the Save click so the message boxes it raises are answered OK rather
        ' than blocking the loop.
        PurchaseOrderTest.AnsweringOk(Sub() ClickToolbar(Order, "Save"))
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' The report forms opened by the save are disposed before the order screen, so none stay
        ' among OpenForms for the checks that follow.
        For Each f In Application.OpenForms.OfType(Of frmCryReport).ToArray() : f.Dispose() : Next
        Order.Dispose()
        ' Builds one text of the order's lines as "code qty@rate billed n", sorted by item code.
        ' It is reused after each step to follow BilledQty on the PO lines.
        Dim Lines = "select string_agg(P.ItemCode||' '||D.Order_Quantity||'@'||D.Rate||' billed '||D.BilledQty, ';' order by P.ItemCode) from ELMEVEX_PO_Detail D" &
                    " join ELMEVEX_PO_Header H on H.PO_Id=D.PO_Id join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=D.Product_Details_Id" &
                    " where C.Customer_Name='PB Supplier " & N & "'"
        ' Matching on Net_Amount = 708 as well as on the supplier confirms the totals were saved.
        ' Val of an empty result is 0, so the next assert fails if no such order exists.
        Dim PONo = Rows("select H.PO_No from ELMEVEX_PO_Header H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where C.Customer_Name='PB Supplier " & N & "' and H.Net_Amount=708")
        Assert.That(Val(PONo), [Is].GreaterThan(0), "the order saved: 600 + CGST 54 + SGST 54")

        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        Dim Cell = Function(Col As Integer, Row As Integer) SalesBillTest.Cell(Grid, Col, Row)
        ' Builds a row's line text: PO number (column 2), name (6), quantity (13), rate (15) and
        ' billed quantity (35). Val drops formatting, so "5.00" reads as 5, in the same shape as
        ' the Lines query.
        Dim LineText = Function(Row As Integer) Cell(2, Row) & " " & Cell(6, Row) & " " & Val(Cell(13, Row)) & "@" & Val(Cell(15, Row)) & " billed " & Val(Cell(35, Row))
        ' A new bill of this supplier against a PO: the PO cell's help offers what is open of the order (Enter), ticked.
        Dim NewBill = Sub(Inv As String, Offered As Boolean)
                          ' Each call starts a fresh bill with Add. The supplier and store are
                          ' picked by their Enter helps before the type is set, because the PO
                          ' help on column 2 offers what is open for this supplier.
                          ClickToolbar(Form, "Add")
                          Find("txtLedgerName").Text = "PB Supplier " & N
                          SalesBillTest.Press(Find("txtLedgerName"), Keys.Enter)
                          Find("txtPINo").Text = Inv
                          Find("TxtWarehouse").Text = "PB Store " & N
                          SalesBillTest.Press(Find("TxtWarehouse"), Keys.Enter)
                          ' Index 1 is the "Against PO" type, as the saved BillType and the
                          ' CmbType text checked later show. The next assert confirms this type
                          ' unhides the PO column.
                          CType(Find("CmbType"), ComboBox).SelectedIndex = 1
                          Grid.Col = 2
                          Assert.That(Grid.ColHidden, [Is].False, "the type shows the PO column")
                          Grid.SetActiveCell(2, 1)
                          ' When Offered is set, the help list's first entry is ticked before
                          ' Enter. Otherwise only Enter is pressed, for the case where nothing
                          ' should be offered.
                          If Offered Then SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True, Sub() SalesBillTest.Press(Grid, Keys.Enter)) Else SalesBillTest.Press(Grid, Keys.Enter)
                      End Sub

        NewBill("INV" & N, True)
        ' RowA is whichever row holds the 5 x 80 line, and RowB = 3 - RowA is the other of rows 1
        ' and 2. If the " B" line is on row 1, RowA = 2 and RowB = 1.
        Dim RowA = If(Cell(6, 1).EndsWith(" B"), 2, 1), RowB = 3 - RowA
        Assert.That(LineText(RowA) & ";" & LineText(RowB), [Is].EqualTo(PONo & " PB Item " & N & " 5@80 billed 0;" & PONo & " PB Item " & N & " B 4@50 billed 0"), "the order's two lines came in")
        Assert.That(Find("txtNetAmt").Text, [Is].EqualTo("708.00"), "as ordered: 600 + 54 + 54")
        ' Lowering the first line to 3 gives 3 x 80 + 4 x 50 = 440, CGST and SGST 9% of 440 =
        ' 39.60 each, and a net of 519.20.
        SalesBillTest.TypeInto(Grid, 13, RowA, "3")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & Find("txtPurNo").Text & ";"))
        Dim BillNo = Find("txtPurNo").Text
        ' Joins each bill line to its PO line. It reads the line's quantity and rate, its PO
        ' number and the sum of stock Inward for that bill line, so one text shows the header
        ' amounts and where each line came from.
        Dim Bill = Function(Inv As String) Rows("select H.BillType||' '||H.Total_Amount||' '||H.VatAmt||' '||H.SGSTAmt||' '||H.NetAmt||': '||string_agg(P.ItemCode||' '||D.Act_Qty||'@'||D.Act_Rate||' PO '||" &
                                                "(select PO_No from ELMEVEX_PO_Header where PO_Id=D.PO_Id)||' stock '||(select sum(Inward) from ELMEVEX_Inventory where TransType=11 and TransDetailId=D.PurDtlId), ';' order by P.ItemCode)" &
                                                " from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId=H.PurId join ELMEVEX_PO_Detail L on L.PO_Detail_Id=D.PO_Detail_Id" &
                                                " join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=D.Product_Details_Id where H.PurInvNo='" & Inv & "' group by H.PurId")
        Assert.That(Bill("INV" & N), [Is].EqualTo("Against PO 440.0000 39.6000 39.6000 519.2000: PBI" & N & " 3.0000@80.0000 PO " & PONo & " stock 3.0000;PBJ" & N & " 4.0000@50.0000 PO " & PONo & " stock 4.0000"),
                    "the bill: 3 x 80 + 4 x 50, CGST and SGST 9%, each line of its PO line, in stock with the bill")
        ' The first PO line now counts 3 of its 5 as billed, and the second counts all 4.
        Assert.That(Rows(Lines), [Is].EqualTo("PBI" & N & " 5.0000@80.0000 billed 3.0000;PBJ" & N & " 4.0000@50.0000 billed 4.0000"), "the order lines count what was billed")
        Dim Stock = "select string_agg(P.ItemCode||' '||I.Inward, ';' order by P.ItemCode) from ELMEVEX_Inventory I join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=I.Product_Details_Id where P.ItemCode in ('PBI" & N & "','PBJ" & N & "')"
        ' Only one Inward row exists per product. A second inward of the same goods would show as
        ' an extra entry in this text.
        Assert.That(Rows(Stock), [Is].EqualTo("PBI" & N & " 3.0000;PBJ" & N & " 4.0000"), "the goods came in once")

        ' The billed order found again on its screen: Edit + Save unchanged and Delete are refused, its lines keep what was billed.
        frmLogin.FMain.MenuItemPurchaseOrder.PerformClick()
        ' The order is found again by its number through Help. Edit followed by Save with no
        ' change must be refused with the same error that Delete gets after its confirmation
        ' message.
        Order = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrder).Single()
        Order.Controls.Find("TextboxPoNo", True).First().Text = PONo
        ClickToolbar(Order, "Help")
        ClickToolbar(Order, "Edit")
        PurchaseOrderTest.AnsweringOk(Sub() ClickToolbar(Order, "Save"))
        Dim Refused = "Error 50002: Item Receipt / Purchase Bill Raised For This Purchase Order;"
        Assert.That(Messages, [Is].EqualTo(Refused), "Edit + Save refused")
        ClickToolbar(Order, "Delete")
        ' Messages joins each shown text with ";". Delete first shows the confirmation message and
        ' then the refusal.
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";" & Refused), "Delete refused")
        Assert.That(Rows(Lines), [Is].EqualTo("PBI" & N & " 5.0000@80.0000 billed 3.0000;PBJ" & N & " 4.0000@50.0000 billed 4.0000"), "the order keeps what was billed")
        Order.Dispose()

        ' Mode switches the bill screen to finding. The saved bill number typed into txtPurNo and
        ' Help load it back.
        ClickToolbar(Form, "Mode")
        Find("txtPurNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ' On the loaded bill the billed column reads 0 on both rows, while the PO lines hold 3 and
        ' 4. The CGST of 39.60 and net of 519.20 are as saved.
        Assert.That(LineText(RowA) & ";" & LineText(RowB) & "," & Find("txtCGSTAmt").Text & "," & Find("txtNetAmt").Text & "," & Find("CmbType").Text,
                    [Is].EqualTo(PONo & " PB Item " & N & " 3@80 billed 0;" & PONo & " PB Item " & N & " B 4@50 billed 0,39.60,519.20,Against PO"), "found again as saved")

        ' Only the first PO line is still open: 5 - 3 = 2 at 80 = 160, plus 14.40 + 14.40 =
        ' 188.80. The second PO line is billed in full, so row 2 stays empty.
        NewBill("INV" & N & "R", True)
        Assert.That(LineText(1) & "," & Cell(6, 2) & "," & Find("txtNetAmt").Text, [Is].EqualTo(PONo & " PB Item " & N & " 2@80 billed 3,,188.80"), "the rest of the first line is offered, nothing of the second")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved"))
        ' The first PO line is now billed 5 of 5. PBI has two inward rows, 3 and 2, one for each
        ' bill.
        Assert.That(Rows(Lines) & "|" & Rows(Stock), [Is].EqualTo("PBI" & N & " 5.0000@80.0000 billed 5.0000;PBJ" & N & " 4.0000@50.0000 billed 4.0000|PBI" & N & " 3.0000;PBI" & N & " 2.0000;PBJ" & N & " 4.0000"),
                    "billed in full, the 2 in stock once more")

        ' Offered is false because nothing should be listed. The help reports "Records Not Found"
        ' and row 1's name stays empty.
        NewBill("INV" & N & "X", False)
        Assert.That(Messages & Cell(6, 1), [Is].EqualTo("Records Not Found;"), "the billed order is no longer offered")
        ClickToolbar(Form, "Mode")
        ' The second bill is found by its invoice number. Deleting it takes the PBI line back to
        ' billed 3 and removes its 2-unit inward row.
        Find("txtPurNo").Text = Rows("select PurNo from Elmevex_PurchaseBill_Hdr where PurInvNo='INV" & N & "R'")
        ClickToolbar(Form, "Help")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows(Lines) & "|" & Rows(Stock), [Is].EqualTo("PBI" & N & " 5.0000@80.0000 billed 3.0000;PBJ" & N & " 4.0000@50.0000 billed 4.0000|PBI" & N & " 3.0000;PBJ" & N & " 4.0000"),
                    "the deleted bill's 2 are open again, out of stock")
        ' Closes the bill screen and frmLogin.FMain, the last forms this job opened.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
