' Sales > Sales Invoice (FormSalesBill): the amounts typed and chosen below the lines (bill discount, other charges,
' round-off, local or export, the customer's state), the taxes grid, the row buttons, the serial panel's delete button,
' the net rate column and "Load All DCs".
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Drives the sales invoice screen through its own controls inside a client message loop, then
''' checks both what the screen shows and what the database holds after saving. Each test method
''' only hands its job to ClientSession.InMessageLoop. Most jobs seed masters with SQL through Rows,
''' naming them with a tick-count suffix. A job opens a bill through SalesBillTest, works the grids
''' by setting cells and pressing keys, and compares comma- and semicolon-joined strings.
''' MastersWithOther, Line and Saved are shared by the jobs, and each job ends by disposing its bill
''' form and the main window.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillTotalsTest

    ''' <summary>SalesBillTest.Masters(N) and a second item SB Other N (code SBJ N) at 75.15 with the same 18%, 50 of it in the store.</summary>
    Private Shared Sub MastersWithOther(ByVal N As String)
        ' The new item is cloned from the SBI item that Masters makes, so it shares that item's
        ' unit, tax and serial flag; only the code, description and the three rates differ.
        SalesBillTest.Masters(N)
        ' The next id is max plus one, read inside the same insert; this makes the SBI row a
        ' precondition, because the select finds nothing to copy without it.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate," &
             "Purchase_Rate,MRP_Rate,Qty_On_Hand,Active,ServiceType,CheckBoxSerialNo) select (select max(Product_Details_Id)+1 from ELMEVEX_Product_Details_Mst),'SBJ" & N &
             "','SB Other " & N & "',UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,75.15,60,90,0,Active,ServiceType,CheckBoxSerialNo from ELMEVEX_Product_Details_Mst" &
             " where ItemCode='SBI" & N & "' returning Product_Details_Id")
        ' Stock of 50 in the store Masters created, so a bill line of 3 has enough on hand; the
        ' join matches the warehouse by name and the item by code.
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity)" &
             " select (select isnull(max(OpeningBal_Id),0)+1 from ELMEVEX_Branch_Wise_Opening_Balance),1,1,W.Warehouse_Id,P.Product_Details_Id,50" &
             " from ELMEVEX_COMPANY_WAREHOUSE W,ELMEVEX_Product_Details_Mst P where W.Warehouse_Name='SB Store " & N & "' and P.ItemCode='SBJ" & N & "' returning OpeningBal_Id")
    End Sub

    ''' <summary>The product of this code picked on this line (its help) and Qty typed.</summary>
    Private Shared Sub Line(ByVal Grid As Object, ByVal Row As Integer, ByVal Code As String, ByVal Qty As String)
        ' Column 6 takes the item code; Enter on that cell is what runs the product help and fills
        ' the description, unit and rate of the row.
        Grid.Col = 6 : Grid.Row = Row : Grid.Text = Code
        ' The key press goes to the active cell, so it must be moved to column 6 of this row
        ' first.
        Grid.SetActiveCell(6, Row)
        SalesBillTest.Press(Grid, Keys.Enter)
        ' Column 21 holds the quantity; typing it there recomputes the line amount and the bill
        ' totals that the jobs check next.
        SalesBillTest.TypeInto(Grid, 21, Row, Qty)
    End Sub

    Private Shared Sub Saved(ByVal Form As Form)
        ClickToolbar(Form, "Save")
        ' The exact message list shows two messages: the save confirmation, then the print prompt.
        Assert.That(Messages, [Is].EqualTo("Record Saved;" & Global_StrPrintMessage & ";"))
        ' Single fails the test unless exactly one report viewer opened after the save; it is
        ' disposed so it does not stay open after the job.
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
    End Sub

    <Test>
    Public Sub BillDiscountOtherChargesAndRoundOffTyped()
        ClientSession.InMessageLoop(AddressOf TotalsJob)
    End Sub

    ''' <summary>
    ''' 2 x 100 + 3 x 75.15 = 425.45; CGST and SGST 9% of it, 38.29 each: 502.03. A bill discount of 25 typed: 477.03; freight
    ''' of 40 in the other charges: 517.03; the round-off made by hand, "+" 0.97 typed: 518.00. Saved so, and shown so again.
    ''' </summary>
    Private Shared Sub TotalsJob()
        Dim N = CStr(Now.Ticks)
        ' The other charge is picked by customer name in the charges grid, so this row of group 23
        ' must exist before the bill is opened.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select isnull(max(Customer_Id),0)+1,'Freight " & N & "',1,'Y','0',23 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        MastersWithOther(N)
        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ' Untick the automatic round-off before any line is added, so the net amount stays at the
        ' paise the sums give and the hand-typed round-off later is the only one.
        CType(Find("CheckBoxRoundoff"), CheckBox).Checked = False
        Line(Grid, 2, "SBJ" & N, "3")
        ' 9% of 425.45 is 38.2905, shown as 38.29; 425.45 + 38.29 + 38.29 = 502.03.
        Assert.That(Find("TextBoxTotalAmount").Text & "," & Find("txtCGSTAmt").Text & "," & Find("txtSGSTAmt").Text & "," & Find("TextBoxNetAmount").Text,
                    [Is].EqualTo("425.45,38.29,38.29,502.03"), "two lines with their GST")
        ' The bill discount is taken off the net only; the SGST and CGST checked after saving stay
        ' 38.29.
        Find("txtBillDisc").Text = "25"
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("477.03"), "less the bill discount")
        ' The charges grid sits on another tab page, and the page is selected before its cells are
        ' worked.
        CType(Find("TabBill"), TabControl).SelectedTab = Find("tbOtherCharges")
        Dim Charges As Object = Find("GrdOtherCharges")
        ' Column 2 takes the charge account's name, and Enter resolves it the same way the product
        ' code is resolved in the item grid.
        Charges.Col = 2 : Charges.Row = 1 : Charges.Text = "Freight " & N
        Charges.SetActiveCell(2, 1)
        SalesBillTest.Press(Charges, Keys.Enter)
        SalesBillTest.TypeInto(Charges, 3, 1, "40")
        Assert.That(Find("TxtOtherCharge").Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo("40.00,517.03"), "and the freight")
        ' Index 0 is the "+" sign, as the reload check reads it back as "+0.97".
        CType(Find("cmbRoundOff"), ComboBox).SelectedIndex = 0
        Find("txtRoundOff").Text = "0.97"
        Assert.That(Find("TextBoxNetAmount").Text, [Is].EqualTo("518.00"), "and the round-off typed")
        Dim BillNo = Find("TextboxBillNo").Text
        Saved(Form)
        ' The subqueries join the other charges and the lines into the same result; the line
        ' strings are ordered by amount, so 200 comes before 225.45.
        Assert.That(Rows("select H.Total_Amount,H.BillDisc,H.VAT_Amount,H.SGSTAmt,H.IGSTAmt,H.RoundOff,H.RoundOffAmt,H.Round_off_status,H.Net_Amount," &
                         "(select sum(O.Amount) from ELMEVEX_Sales_Bill_OtherCharges O where O.Sales_Bill_Id=H.Sales_Bill_Id)," &
                         "(select string_agg(D.Act_Qty||' x '||D.Act_Rate||' = '||D.Amount, ';' order by D.Amount) from ELMEVEX_Sales_Bill_Detail D where D.Sales_Bill_Id=H.Sales_Bill_Id)" &
                         " from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("425.4500,25.0000,38.2900,38.2900,0.0000,+,0.9700,N,518.0000,40.0000,2.0000 x 100.0000 = 200.0000;3.0000 x 75.1500 = 225.4500"), "saved as shown")
        ' Typing the saved bill number and pressing Help reloads that bill into the form, which
        ' proves the values came back from the database and not from the form.
        Find("TextboxBillNo").Text = BillNo
        ClickToolbar(Form, "Help")
        ' Val drops the two-place formatting, so 25.00 and 0.97 compare as 25 and 0.97.
        Assert.That(Val(Find("txtBillDisc").Text) & "," & Find("cmbRoundOff").Text & Val(Find("txtRoundOff").Text) & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo("25,+0.97,518.00"), "found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub OtherStateTakesIgstAndExportNoTax()
        ClientSession.InMessageLoop(AddressOf StateJob)
    End Sub

    ''' <summary>
    ''' A customer in Karnataka (the company is in Tamil Nadu): 2 x 100 takes IGST 18%, 36, no CGST or SGST: 236. Export
    ''' chosen, no GST: 200, saved as an export bill. A second bill left local: 236 with IGST, its line keeps an IGST ledger.
    ''' </summary>
    Private Shared Sub StateJob()
        Dim N = CStr(Now.Ticks)
        SalesBillTest.Masters(N)
        ' A ledger row of tax category IGST at 18 is added; the second bill's line is expected to
        ' point at it through its IGSTId.
        Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id,TaxCat,TaxPer) select isnull(max(Customer_Id),0)+1,'IGST 18% " & N &
                        "',1,'Y','0',23,'IGST',18 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        ' Moving the bill's customer to another state, before the bill is opened, is what makes
        ' the form choose IGST over CGST and SGST.
        Rows("update ELMEVEX_CUSTOMER_MST set StateId=3,StateCode='29' where Customer_Name='SB Customer " & N & "' returning Customer_Id")
        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Taxes = Function() Find("txtCGSTAmt").Text & "," & Find("txtSGSTAmt").Text & "," & Find("txtIGSTAmt").Text & "," & Find("TextBoxNetAmount").Text
        ' 18% of 200 is 36, all of it IGST: 200 + 36 = 236.00.
        Assert.That(Find("CmbState").Text & "," & Taxes(), [Is].EqualTo("Karnataka,0,0,36,236.00"), "IGST, not CGST and SGST")
        ' Export zeroes all three taxes, leaving just the 200 of goods.
        CType(Find("RbtExport"), RadioButton).PerformClick()
        Assert.That(Taxes(), [Is].EqualTo("0,0,0,200.00"), "an export bill carries no GST")
        Saved(Form)
        ' Ordered by bill id, so the export bill is the first row and the local bill the last; the
        ' last column reads the tax category and rate of the ledger that the line's IGSTId points
        ' at.
        Dim Bills = "select H.InvoiceType,H.VAT_Amount,H.SGSTAmt,H.IGSTAmt,H.Net_Amount,D.IGSTPer,(select L.TaxCat||' '||L.TaxPer from ELMEVEX_CUSTOMER_MST L where L.Customer_Id=D.IGSTId) from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_CUSTOMER_MST C" &
                    " where D.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "' order by H.Sales_Bill_Id"
        ' The trailing comma is the empty ledger column: the export line's IGSTId matches no
        ' customer row.
        Assert.That(Rows(Bills), [Is].EqualTo("E,0.0000,0.0000,0.0000,200.0000,0.0000,"), "saved as an export bill")

        ' Add starts a second bill on the same form, so the customer, store and sales ledger are
        ' typed and confirmed with Enter again.
        ClickToolbar(Form, "Add")
        ' Each entry is "control=name prefix"; the suffix N is appended so the names match this
        ' run's masters.
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
            SalesBillTest.Press(Find(Box.Split("="c)(0)), Keys.Enter)
        Next
        Line(Find("GridDetails"), 1, "SBI" & N, "2")
        ' The new bill starts as local, and the customer's state still gives IGST rather than CGST
        ' and SGST.
        Assert.That(CType(Find("RbtLocal"), RadioButton).Checked & "," & Taxes(), [Is].EqualTo("True,0,0,36,236.00"), "local again: IGST")
        Saved(Form)
        ' Split on ";" and Last pick the local bill's row out of the two.
        Assert.That(Rows(Bills).Split(";"c).Last(), [Is].EqualTo("L,0.0000,0.0000,36.0000,236.0000,18.0000,IGST 18.0000"), "saved with IGST and an IGST 18% ledger")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub RowsAddedAndDeletedByTheRowButtons()
        ClientSession.InMessageLoop(AddressOf RowsJob)
    End Sub

    ''' <summary>
    ''' On a bill of 2 x 100 (236), the add button puts a blank line above it, which takes 3 of SB Other (425.45 with GST
    ''' 502.03); the delete button on the first item's line drops it: 225.45 + 20.29 + 20.29 = 266.03, the one line saved.
    ''' The down key past the last line gives a new one.
    ''' </summary>
    Private Shared Sub RowsJob()
        Dim N = CStr(Now.Ticks)
        MastersWithOther(N)
        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ' Column 7 is the description and column 21 the quantity; Val turns an empty quantity into
        ' 0, which is why a blank line reads ",0".
        Dim Shown = Function(R As Integer) SalesBillTest.Cell(Grid, 7, R) & "," & Val(SalesBillTest.Cell(Grid, 21, R))
        ' The add button inserts relative to the active cell, so row 1 is made active first.
        Grid.SetActiveCell(6, 1)
        CType(Find("ButtonAddRow"), Button).PerformClick()
        Assert.That(Shown(1) & ";" & Shown(2), [Is].EqualTo(",0;SB Item " & N & ",2"), "a blank line above the active one")
        Line(Grid, 1, "SBJ" & N, "3")
        Assert.That(Shown(1) & ";" & Shown(2) & ";" & Find("TextBoxNetAmount").Text, [Is].EqualTo("SB Other " & N & ",3;SB Item " & N & ",2;502.03"))
        ' After the insert, SB Item's line has moved to row 2, and it is this row that is deleted.
        Grid.SetActiveCell(6, 2)
        CType(Find("ButtonDeleteRow"), Button).PerformClick()
        ' 9% of 225.45 is 20.2905, shown as 20.29; 225.45 + 20.29 + 20.29 = 266.03.
        Assert.That(Shown(1) & ";" & Shown(2) & ";" & Find("TextBoxNetAmount").Text, [Is].EqualTo("SB Other " & N & ",3;,0;266.03"), "the line dropped, the totals follow")
        ' Count is taken before the key press so the new line past the last can be measured as
        ' MaxRows growing by one.
        Dim Count = Grid.MaxRows
        Grid.SetActiveCell(21, Count)
        SalesBillTest.Press(Grid, Keys.Down)
        Assert.That(Grid.MaxRows, [Is].EqualTo(Count + 1), "a new line past the last")
        Saved(Form)
        ' Only SB Other's line is saved; the blank rows, including the one the Down key added,
        ' leave no detail row.
        Assert.That(Rows("select D.Act_Qty,D.Amount,H.Net_Amount from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_CUSTOMER_MST C" &
                         " where D.Sales_Bill_Id=H.Sales_Bill_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("3.0000,225.4500,266.0300"), "one line saved")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ProductsPickedOverAFilledLineKeepTheLinesBelow()
        ClientSession.InMessageLoop(AddressOf PicksJob)
    End Sub

    ''' <summary>
    ''' A third item, SB Item N Two, quoted to the customer on the Quotation screen (1 x 50 in its unit). On a bill of 2 x SB
    ''' Item and 3 x SB Other, SB Item's line is searched again by its description and SB Item and SB Item N Two are picked
    ''' (SB Item's quantity keyed again): the quoted item takes a new line under it and SB Other's line stays; the three lines
    ''' are saved, none tied to a sales order line.
    ''' </summary>
    Private Shared Sub PicksJob()
        Dim N = CStr(Now.Ticks)
        MastersWithOther(N)
        ' The third item is cloned from SBI like the one in MastersWithOther, at 50, and its stock
        ' is added below, so the quoted line can be billed.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate," &
             "Purchase_Rate,MRP_Rate,Qty_On_Hand,Active,ServiceType,CheckBoxSerialNo) select (select max(Product_Details_Id)+1 from ELMEVEX_Product_Details_Mst),'SBK" & N &
             "','SB Item " & N & " Two',UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,50,40,60,0,Active,ServiceType,CheckBoxSerialNo from ELMEVEX_Product_Details_Mst" &
             " where ItemCode='SBI" & N & "' returning Product_Details_Id")
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity)" &
             " select (select isnull(max(OpeningBal_Id),0)+1 from ELMEVEX_Branch_Wise_Opening_Balance),1,1,W.Warehouse_Id,P.Product_Details_Id,50" &
             " from ELMEVEX_COMPANY_WAREHOUSE W,ELMEVEX_Product_Details_Mst P where W.Warehouse_Name='SB Store " & N & "' and P.ItemCode='SBK" & N & "' returning OpeningBal_Id")
        LogIn()
        ' Set before the quotation menu is clicked, as LoadAllJob does before opening the bill.
        Update_Visible = True
        frmLogin.FMain.MenuItemQuotation.PerformClick()
        Dim Quote = frmLogin.FMain.MdiChildren.OfType(Of FormQuotation).Single()
        Dim QGrid As Object = Quote.Controls.Find("GridDetails", True).First()
        ClickToolbar(Quote, "Add")
        Quote.Controls.Find("TextBoxCustomerName", True).First().Text = "SB Customer " & N
        SalesBillTest.Press(Quote.Controls.Find("TextBoxCustomerName", True).First(), Keys.Return)
        ' One line as the product help leaves it: the product, its unit, quantity and rate.
        QGrid.Row = 1 : QGrid.Col = 1 : QGrid.Text = "1"
        ' CellTag carries the product id and, on column 8, the unit id that the help would
        ' otherwise set; the save reads them rather than the text.
        QGrid.Col = 4 : QGrid.Text = "SB Item " & N & " Two" : QGrid.CellTag = Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='SBK" & N & "'")
        QGrid.Col = 8 : QGrid.Text = "Nos" & N : QGrid.CellTag = Rows("select UOM_Id from ELMEVEX_UOM_MST where UOM_Description='Nos" & N & "'")
        QGrid.Col = 10 : QGrid.Text = "1"
        QGrid.Col = 11 : QGrid.Text = "50.00"
        ClickToolbar(Quote, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' ToArray copies the open report forms first, because disposing a form changes
        ' Application.OpenForms while it is being walked.
        For Each Shown In Application.OpenForms.OfType(Of frmCryReport).ToArray() : Shown.Dispose() : Next
        Quote.Dispose()

        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        Line(Grid, 2, "SBJ" & N, "3")
        ' Column 7 is the description, so Enter here searches SB Item's line by description
        ' instead of by code.
        Grid.SetActiveCell(7, 1)
        ' Picking installs the callback that ticks list items and then runs the Enter; the
        ' StartsWith test matches both SB Item N and SB Item N Two, so both are ticked.
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).Where(Function(Item) Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(S) S.Text.StartsWith("SB Item " & N))).ToList().ForEach(Sub(Item) Item.Checked = True),
                              Sub() SalesBillTest.Press(Grid, Keys.Enter))
        ' The quantity of SB Item's line is keyed again after the pick, as 2.
        SalesBillTest.TypeInto(Grid, 21, 1, "2")
        Assert.That(String.Join(";", Enumerable.Range(1, 3).Select(Function(R) SalesBillTest.Cell(Grid, 7, R) & "," & Val(SalesBillTest.Cell(Grid, 21, R)))),
                    [Is].EqualTo("SB Item " & N & ",2;SB Item " & N & " Two,1;SB Other " & N & ",3"), "the quoted item under the line, SB Other's line kept")
        Saved(Form)
        ' Ordering by detail id checks the save order as well; an Order_Dtl_ID of 0 on each line
        ' means none came from a sales order line.
        Assert.That(Rows("select string_agg(P.Product_Details_Description||','||D.Act_Qty||','||D.Amount||','||D.Order_Dtl_ID, ';' order by D.Sales_Bill_Detail_Id)" &
                         " from ELMEVEX_Sales_Bill_Header H,ELMEVEX_Sales_Bill_Detail D,ELMEVEX_Product_Details_Mst P,ELMEVEX_CUSTOMER_MST C" &
                         " where D.Sales_Bill_Id=H.Sales_Bill_Id and P.Product_Details_Id=D.Product_Details_Id and C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("SB Item " & N & ",2.0000,200.0000,0;SB Item " & N & " Two,1.0000,50.0000,0;SB Other " & N & ",3.0000,225.4500,0"), "three lines saved")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub NetRateColumnShownWhileTicked()
        ClientSession.InMessageLoop(AddressOf NetRateJob)
    End Sub

    Private Shared Sub NetRateJob()
        LogIn()
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        Dim NetRate = CType(Form.Controls.Find("CheckBoxNetrate", True).First(), CheckBox)
        ' The grid's ColHidden answers for the column last set through Col, so Col is set to 24 on
        ' every call.
        Dim Hidden = Function() As Boolean
                         Grid.Col = 24
                         Return Grid.ColHidden
                     End Function
        ' The first check runs after Add.
        ClickToolbar(Form, "Add")
        Assert.That(Hidden(), [Is].True, "hidden at first")
        NetRate.Checked = True
        Assert.That(Hidden(), [Is].False, "shown while ticked")
        NetRate.Checked = False
        Assert.That(Hidden(), [Is].True, "hidden again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub TaxLedgersPickedOnTheTaxesTab()
        ClientSession.InMessageLoop(AddressOf TaxesJob)
    End Sub

    ''' <summary>
    ''' On a bill of 2 x 100 with CGST and SGST 9% (236), the CGST and SGST 9% ledgers picked in the taxes grid add 9% of 200
    ''' each: CGST 36, SGST 36, 272; saved so.
    ''' </summary>
    Private Shared Sub TaxesJob()
        Dim N = CStr(Now.Ticks)
        SalesBillTest.Masters(N)
        Dim Form = SalesBillTest.NewBill(N, "2")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ' Index 3 is the taxes tab, where grdTaxes sits.
        CType(Find("TabBill"), TabControl).SelectedIndex = 3
        Dim Taxes As Object = Find("grdTaxes")
        For Each Row In {1, 2}
            ' Column 2 takes the ledger name made by Masters; Enter resolves it and fills the
            ' tick, rate and tax type of that row.
            Taxes.Col = 2 : Taxes.Row = Row : Taxes.Text = If(Row = 1, "CGST", "SGST") & " 9% " & N
            Taxes.SetActiveCell(2, Row)
            SalesBillTest.Press(Taxes, Keys.Enter)
        Next
        ' Five columns per row: tick, ledger, 18, tax type and 9.
        Assert.That(String.Join(";", {1, 2}.Select(Function(R) String.Join(",", Enumerable.Range(1, 5).Select(Function(C) SalesBillTest.Cell(Taxes, C, R))))),
                    [Is].EqualTo("1,CGST 9% " & N & ",18,CGST,9;1,SGST 9% " & N & ",18,SGST,9"), "the ledgers, their tax and rate, ticked")
        ' The two ledgers add 9% of 200 each, 18 and 18, to the 18 each the line already carries:
        ' 36 and 36, and 200 + 72 = 272.00.
        Assert.That(Find("txtCGSTAmt").Text & "," & Find("txtSGSTAmt").Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo("36,36,272.00"))
        Saved(Form)
        Assert.That(Rows("select H.VAT_Amount,H.SGSTAmt,H.Net_Amount from ELMEVEX_Sales_Bill_Header H,ELMEVEX_CUSTOMER_MST C where C.Customer_Id=H.Customer_Id and C.Customer_Name='SB Customer " & N & "'"),
                    [Is].EqualTo("36.0000,36.0000,272.0000"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub SerialRowDeletedFromThePanel()
        ClientSession.InMessageLoop(AddressOf SerialJob)
    End Sub

    ''' <summary>Two serials of the item picked in the serial panel (F2); its delete button drops the first: the line and the saved bill keep the second only.</summary>
    Private Shared Sub SerialJob()
        Dim N = CStr(Now.Ticks)
        SalesBillTest.Masters(N)
        ' The serial flag is set on the item before the bill is opened.
        Rows("update ELMEVEX_Product_Details_Mst set CheckBoxSerialNo='Y' where ItemCode='SBI" & N & "' returning Product_Details_Id")
        For Each SerialNo In {"SA" & N, "SB" & N}
            ' Both serials are stored against this item with a Sales_Bill_Id of 0; the last query
            ' finds a serial by the saved bill's id instead.
            Rows("insert into TblSerialNoHdr (SerialId,ProductId,SerialNo,BranchId,Type,SerialDate,CompanyId,WareHouseId,Sales_Bill_Id)" &
                 " select (select isnull(max(SerialId),0)+1 from TblSerialNoHdr),Product_Details_Id,'" & SerialNo & "',1,'OP','20260401',1,0,0" &
                 " from ELMEVEX_Product_Details_Mst where ItemCode='SBI" & N & "' returning SerialId")
        Next
        ' A quantity of 1 is used here.
        Dim Form = SalesBillTest.NewBill(N, "1")
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails"), Serials As Object = Find("Gridserial")
        ' The grid's double-click handler is kept in a private delegate field of the spread
        ' wrapper; reflection reads it so the event can be raised without a mouse.
        Dim DblClick = CType(GetType(AxFPSpreadADO.AxfpSpread).GetField("DblClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grid), [Delegate])
        ' Column 45 of row 1 is the serial cell; invoking the handler with it opens the serial
        ' panel for that line.
        DblClick.DynamicInvoke(Grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent With {.col = 45, .row = 1})
        ' F2 in the serial grid brings the list, and every entry is ticked, so both serials land
        ' in the panel.
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).ToList().ForEach(Sub(Item) Item.Checked = True), Sub() SalesBillTest.Press(Serials, Keys.F2))
        ' Button1 deletes the active row, so the first serial's cell is made active.
        Serials.SetActiveCell(2, 1)
        CType(Find("Button1"), Button).PerformClick()
        ' The second serial moves up into row 1 and row 2 is left empty.
        Assert.That(SalesBillTest.Cell(Serials, 2, 1) & "," & SalesBillTest.Cell(Serials, 2, 2), [Is].EqualTo("SB" & N & ","), "the first serial dropped")
        ' The update button copies the panel's serials back into column 45 of the line.
        CType(Find("Buttonupdate"), Button).PerformClick()
        Assert.That(SalesBillTest.Cell(Grid, 45, 1), [Is].EqualTo("SB" & N))
        Dim BillNo = Find("TextboxBillNo").Text
        Saved(Form)
        Assert.That(Rows("select S.SerialNo from TblSerialNoHdr S,ELMEVEX_Sales_Bill_Header H where H.Sales_Bill_Id=S.Sales_Bill_Id and H.Sales_Bill_No='" & BillNo & "'"), [Is].EqualTo("SB" & N))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub LoadAllBringsTheCustomersChallans()
        ClientSession.InMessageLoop(AddressOf LoadAllJob)
    End Sub

    ''' <summary>
    ''' A challan of 3 x 100 and 2 x 50 saved through its screen; on a bill "From Delivery Challan" for its customer and store
    ''' "Load All DCs" brings both lines without the DC No help: 400 + CGST 36 + SGST 36 = 472; saved, they are billed.
    ''' </summary>
    Private Shared Sub LoadAllJob()
        Dim N = CStr(Now.Ticks)
        ' SavedChallan returns comma-joined values: the first is used as the challan's id in the
        ' last query, and the second is matched against column 4 of the bill's lines.
        Dim Dc = SalesBillFromChallanTest.SavedChallan(N).Split(","c)
        Update_Visible = True
        Answering(AddressOf frmLogin.FMain.MenuItemSalesBill.PerformClick)
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBill).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        For Each Box In {"TextBoxCustomerName=SB Customer ", "TxtWarehouse=SB Store ", "txtSalesLedger=SB Sales "}
            Find(Box.Split("="c)(0)).Text = Box.Split("="c)(1) & N
            SalesBillTest.Press(Find(Box.Split("="c)(0)), Keys.Enter)
        Next
        ' Index 2 is the challan mode; Load All is clicked only after the customer and store are
        ' set, as it loads their challans.
        CType(Find("ComboBoxInvoice"), ComboBox).SelectedIndex = 2
        ' The click runs through Answering, as the menu clicks that open the bill do.
        Answering(AddressOf CType(Find("ButtonLoadAll"), Button).PerformClick)
        ' 3 x 100 + 2 x 50 = 400; 9% of 400 is 36 for each of CGST and SGST: 472.00.
        Assert.That(String.Join(";", Enumerable.Range(1, 2).Select(Function(R) SalesBillTest.Cell(Grid, 4, R) & "," & SalesBillTest.Cell(Grid, 7, R) & "," & Val(SalesBillTest.Cell(Grid, 21, R)))) &
                    ";" & Find("TextBoxNetAmount").Text, [Is].EqualTo(Dc(1) & ",SB Item " & N & ",3;" & Dc(1) & ",SB Other " & N & ",2;472.00"), "the challan's lines")
        Saved(Form)
        ' Ordered by detail id, each challan line keeps its quantity and now carries
        ' Invoice_Raised Y after the bill is saved.
        Assert.That(Rows("select string_agg(SaleQty||','||Invoice_Raised, ';' order by Delivery_Chellan_Detail_Id) from ELMEVEX_Delivery_Chellan_Detail where Delivery_Chellan_Id=" & Dc(0)),
                    [Is].EqualTo("3.0000,Y;2.0000,Y"), "the challan's lines billed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
