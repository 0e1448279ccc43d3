' The purchase invoice job: Purchase > Purchase Invoice opens FormPurchaseBillNew, which saves a bill through
' PurchaseBillSave into Elmevex_PurchaseBill_Hdr / _Dtl (its goods into the stock), finds it again through
' clsGblSearch.ELMEVEX_PurchaseBillNewHelp and prints it through USP_PurchaseBill_Retrive_Edit_GNL;
' Edit replaces its line, Delete removes it, with its stock.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseBillTest

    ''' <summary>A key pressed on a control, as the user presses it (its KeyDown handlers run).</summary>
    Private Shared Sub Press(ByVal Target As Control, ByVal Key As Keys)
        ' OnKeyDown is protected, so it is invoked through reflection. This runs the control's
        ' KeyDown handlers at once, in this thread, without any window message.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {New KeyEventArgs(Key)})
    End Sub

    ''' <summary>Text typed into a grid cell: the cell is made active, each character is keyed in, Enter ends it.</summary>
    Private Shared Sub TypeInto(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer, ByVal Text As String)
        ' The cell is made active first so the typed characters go to it. Each character goes
        ' through OnKeyPress, and Enter then ends the edit so the grid's handlers recompute the
        ' line and totals.
        Grid.SetActiveCell(Col, Row)
        For Each ch As Char In Text
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New KeyPressEventArgs(ch)})
        Next
        Press(Grid, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Moves the grid's current Col and Row to the cell before reading its Text. The grid is left
    ''' on that cell, so a later caller relying on Col and Row sees the last one read.
    ''' </summary>
    Private Shared Function Cell(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer) As String
        Grid.Col = Col : Grid.Row = Row
        Return Grid.Text
    End Function

    ''' <summary>The masters a bill needs, under names of this run: a supplier (Sundry Creditors) in the company's
    ''' state, CGST and SGST 9% and IGST 18% ledgers, a warehouse, a product bought at 80 with 18% tax; the base currency if none.</summary>
    Friend Shared Sub Masters(ByVal N As String)
        ' Gives the next key of a table as max + 1. isnull turns an empty table's null max into 0,
        ' so the first id is 1, and Val turns the returned text into a number.
        Dim Id = Function(Table As String, Key As String) Val(Rows("select isnull(max(" & Key & "),0)+1 from " & Table))
        ' The supplier (unless the supplier master made it) as the master leaves it: every text column at least "", in Sundry Creditors (group 23).
        Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_code','PBS" & N & "','customer_name','PB Supplier " & N & "','type','S','active','Y','common','0','company_id',1," &
             "'group_id',23,'statecode','33','stateid',5,'registertype','Regular','country','India'))).* where not exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Name='PB Supplier " & N & "')")
        ' Each entry is split at its space into TaxCat and TaxPer. For example, "IGST 18" gives
        ' TaxCat IGST, TaxPer 18 and the ledger name "IGST 18% N".
        For Each Tax As String In {"CGST 9", "SGST 9", "IGST 18"}
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Group_Id,TaxCat,TaxPer,Common) values (" &
                 Id("ELMEVEX_CUSTOMER_MST", "Customer_Id") & ",'" & Tax & "% " & N & "',1,'Y',23,'" & Tax.Split(" "c)(0) & "'," & Tax.Split(" "c)(1) & ",'0') returning Customer_Id")
        Next
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active) values (" & Id("ELMEVEX_COMPANY_WAREHOUSE", "Warehouse_Id") & ",'PB Store " & N & "',1,'Y') returning Warehouse_Id")
        ' Both ids are taken before their inserts, so the product insert below can refer to them.
        Dim Uom = Id("ELMEVEX_UOM_MST", "UOM_Id"), Tax18 = Id("ELMEVEX_TAX_MST", "Tax_Id")
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & Uom & ",'Nos" & N & "') returning UOM_Id")
        Rows("insert into ELMEVEX_TAX_MST (Tax_Id,Tax_Description,Tax_Percentage) values (" & Tax18 & ",'GST 18 " & N & "',18) returning Tax_Id")
        ' The product uses the 18% tax and 9 for both CGST and SGST, buys at 80, sells at 100 with
        ' MRP 120, and starts with no quantity on hand. Its Snd_UOM is the same UOM with a
        ' conversion of 1.
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,Product_Details_Code,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate,Purchase_Rate,MRP_Rate,Qty_On_Hand,Active,ServiceType,CheckBoxSerialNo) values (" &
             Id("ELMEVEX_Product_Details_Mst", "Product_Details_Id") & "," & Id("ELMEVEX_Product_Details_Mst", "Product_Details_Code") & ",'PBI" & N & "','PB Item " & N & "'," & Uom & "," & Uom & ",1," & Tax18 & ",9,9,100,80,120,0,'Y','N','N') returning Product_Details_Id")
        ' HAVING on this aggregate without GROUP BY yields one row only when no active base
        ' currency exists. Otherwise it yields none and nothing is inserted.
        Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
    End Sub

    ''' <summary>Purchase > Purchase Invoice, a new bill of PB Supplier N with invoice number INV N, into PB Store N.</summary>
    Friend Shared Function NewBill(ByVal N As String) As FormPurchaseBillNew
        ' Opens the purchase invoice screen and starts a bill with Add. The supplier and store are
        ' then picked by Enter on their help boxes, with Answering handling any message box those
        ' helps raise.
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        ClickToolbar(Form, "Add")
        Find("txtLedgerName").Text = "PB Supplier " & N
        Answering(Sub() Press(Find("txtLedgerName"), Keys.Enter))
        Find("txtPINo").Text = "INV" & N
        Find("TxtWarehouse").Text = "PB Store " & N
        Answering(Sub() Press(Find("TxtWarehouse"), Keys.Enter))
        Return Form
    End Function

    ''' <summary>A bill of Qty x PB Item N (at 80, 18% tax) from PB Supplier N, the masters made first, saved through the
    ''' purchase invoice screen; returns its PurId.</summary>
    Friend Shared Function SavedBill(ByVal N As String, ByVal Qty As String) As String
        ' The masters are made first because NewBill and the line's product help look them up by
        ' the names of this N.
        Masters(N)
        Dim Form = NewBill(N)
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "PB Item " & N
        Grid.SetActiveCell(6, 1)
        Answering(Sub() Press(Grid, Keys.Enter))
        Answering(Sub() TypeInto(Grid, 13, 1, Qty))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved"))
        Form.Dispose()
        ' The PurId is found by supplier name alone. A run's N makes the supplier unique, so this
        ' is the bill just saved.
        Return Rows("select H.PurId from Elmevex_PurchaseBill_Hdr H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where C.Customer_Name='PB Supplier " & N & "'")
    End Function

    <Test>
    Public Sub BillWithOneItemSavedFoundEditedPrintedAndDeleted()
        ' Runs BillJob through ClientSession.InMessageLoop on the fixture's STA thread.
        ClientSession.InMessageLoop(AddressOf BillJob)
    End Sub

    Private Shared Sub BillJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        LogIn()

        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")

        ClickToolbar(Form, "Add")
        ' Saving a bill with no supplier picked must show only the select-supplier message.
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo(Global_SelectSupplier_Message & ";"), "a bill without a supplier is refused")

        Find("txtLedgerName").Text = "PB Supplier " & N
        Answering(Sub() Press(Find("txtLedgerName"), Keys.Enter))
        ' No message is shown and the supplier code reads PBS N, the code that Masters gave the
        ' supplier.
        Assert.That(Messages & Find("TextBoxSupplierCode").Text, [Is].EqualTo("PBS" & N), "the supplier help filled the supplier")
        Find("txtPINo").Text = "INV" & N
        Find("TxtWarehouse").Text = "PB Store " & N
        Answering(Sub() Press(Find("TxtWarehouse"), Keys.Enter))
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "PB Item " & N
        Grid.SetActiveCell(6, 1)
        Answering(Sub() Press(Grid, Keys.Enter))
        Assert.That(Messages, [Is].Empty, "the product help found its tax ledgers")
        ' The product help filled column 5 with the item code and column 15 with the purchase rate
        ' of 80 from the product row.
        Assert.That(Cell(Grid, 5, 1) & "," & Val(Cell(Grid, 15, 1)), [Is].EqualTo("PBI" & N & ",80"), "the product help filled the line at its purchase rate")
        Answering(Sub() TypeInto(Grid, 13, 1, "2"))
        ' 2 x 80 = 160, and 9% of 160 = 14.40 for each of CGST and SGST, so the net is 160 + 28.80
        ' = 188.80.
        Assert.That(Find("txtNetAmt").Text, [Is].EqualTo("188.80"), "2 x 80, CGST 9% and SGST 9%")

        ClickToolbar(Form, "Save")
        Dim BillNo = Find("txtPurNo").Text
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        ' A left join to the inventory is used, so a bill line without its inward row would end
        ' the text with an empty field instead of 2.0000.
        Assert.That(Rows("select H.PurInvNo,H.Total_Amount,H.VatAmt,H.SGSTAmt,H.NetAmt,D.Act_Qty,D.Act_Rate,I.Inward from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId=H.PurId" &
                         " join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id left join ELMEVEX_Inventory I on I.TransType=11 and I.TransDetailId=D.PurDtlId" &
                         " where C.Customer_Name='PB Supplier " & N & "' and H.PurNo='" & BillNo & "'"),
                    [Is].EqualTo("INV" & N & ",160.0000,14.4000,14.4000,188.8000,2.0000,80.0000,2.0000"), "one bill with one line, numbered as shown, its goods in stock")
        ' The posted ledger rows are sorted by debit and credit. A LedgerId with no customer row
        ' would show as "ledger 0", which the expected text rules out.
        Assert.That(Rows("select string_agg(coalesce(C.Customer_Name,'ledger 0')||' '||P.Debit||'/'||P.Credit, ';' order by P.Debit, P.Credit) from View_Acc_Ledger P join Elmevex_PurchaseBill_Hdr H on H.PurId=P.VoucherId" &
                         " left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=P.LedgerId where P.VoucherType='PB' and H.PurNo='" & BillNo & "' and H.PurInvNo='INV" & N & "'"),
                    [Is].EqualTo("PB Supplier " & N & " 0/188.8000;Purchase Accounts 188.8000/0"), "posted: the supplier Cr 188.80, the first-start Purchase Accounts ledger Dr the rest (no tax ledger on the tax); balanced")

        ' The bill screen is reopened with a new form. Find and Grid are reassigned because Find
        ' reads the Form variable when called.
        Form.Dispose()
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Grid = Find("GridDetails")
        Find("txtPurNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Find("txtLedgerName").Text & "," & Find("txtPINo").Text, [Is].EqualTo("PB Supplier " & N & ",INV" & N), "found again")
        ' Column 40 holds the line amount: 2 x 80 = 160.00.
        Assert.That(Cell(Grid, 6, 1) & "," & Val(Cell(Grid, 13, 1)) & "," & Cell(Grid, 40, 1), [Is].EqualTo("PB Item " & N & ",2,160.00"))
        Assert.That(Find("txtNetAmt").Text, [Is].EqualTo("188.80"))

        ClickToolbar(Form, "Edit")
        ' A quantity of 3 gives 240, plus 21.60 + 21.60 = 283.20.
        Answering(Sub() TypeInto(Grid, 13, 1, "3"))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        ' The query takes the bill's PurId from the Tag of txtPurNo. It expects one line with one
        ' inward row of 3, replacing the line of 2 rather than adding to it.
        Assert.That(Rows("select H.NetAmt,D.Act_Qty,I.Inward from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId=H.PurId" &
                         " left join ELMEVEX_Inventory I on I.TransType=11 and I.TransDetailId=D.PurDtlId where H.PurId=" & Val(Find("txtPurNo").Tag)),
                    [Is].EqualTo("283.2000,3.0000,3.0000"), "the edited bill replaces its line and its stock")

        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The report viewer holds a single data source, and its Value is read for the printed
        ' rows.
        Dim Lines = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Assert.That(String.Join(";", Lines.Rows.Cast(Of DataRow).Select(Function(r) r("Product_Details_Description") & "," & Val(r("Quantity")) & "," & Val(r("Amount")))),
                    [Is].EqualTo("PB Item " & N & ",3,240"), "the printed line")
        Viewer.Dispose()

        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' The bill rows and every inventory row of the product are checked together, so both must
        ' be removed by the delete.
        Assert.That(Rows("select count(*) from Elmevex_PurchaseBill_Hdr H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where C.Customer_Name='PB Supplier " & N & "'") &
                    "," & Rows("select count(*) from ELMEVEX_Inventory I join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=I.Product_Details_Id where P.ItemCode='PBI" & N & "'"),
                    [Is].EqualTo("0,0"), "the bill and its stock gone")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ItemsPickedTogetherLeaveTheLineBelow()
        ' Runs PickJob through ClientSession.InMessageLoop on the fixture's STA thread.
        ClientSession.InMessageLoop(AddressOf PickJob)
    End Sub

    ''' <summary>A line on the bill's second row; then two items picked at once by their codes on the empty first row: they
    ''' take the first row and one put in under it, and the line below moves down, kept.</summary>
    Private Shared Sub PickJob()
        Dim N = CStr(Now.Ticks)
        ' Three master sets are made, so the products PBI N0, PBI N1 and PBI N2 all begin with
        ' "PBI N". The bill uses the supplier and store of N0.
        Masters(N & "0") : Masters(N & "1") : Masters(N & "2")
        LogIn()
        Dim Form = NewBill(N & "0")
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        ' Two rows are set up, with row 2 holding PB Item N0. Row 1 stays empty for the picks.
        Grid.MaxRows = 2
        Grid.Col = 6 : Grid.Row = 2 : Grid.Text = "PB Item " & N & "0"
        Grid.SetActiveCell(6, 2)
        Answering(Sub() Press(Grid, Keys.Enter))
        Grid.Col = 5 : Grid.Row = 1 : Grid.Text = "PBI" & N
        Grid.SetActiveCell(5, 1)
        ' The code typed in row 1 matches all three products, but only the entries with a subitem
        ' of PBI N1 or PBI N2 are ticked before Enter.
        SalesBillTest.Picking(Sub(List) List.Items.Cast(Of ListViewItem).Where(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Any(Function(c) c.Text = "PBI" & N & "1" Or c.Text = "PBI" & N & "2")).ToList().ForEach(Sub(i) i.Checked = True),
                              Sub() Answering(Sub() Press(Grid, Keys.Enter)))
        ' The two picks fill rows 1 and 2, and the line that was on row 2 moves to row 3. This
        ' needs the grid to add a row beyond MaxRows 2.
        Assert.That(String.Join(";", {1, 2, 3}.Select(Function(r) Cell(Grid, 6, r))), [Is].EqualTo("PB Item " & N & "1;PB Item " & N & "2;PB Item " & N & "0"), "the picks above the line that was there")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>A supplier in Tamil Nadu saved through Masters > Supplier Master, with this GSTIN.</summary>
    Friend Shared Sub SupplierFromMaster(ByVal Name As String, ByVal Gstin As String)
        frmLogin.FMain.MnuSuppMaster.PerformClick()
        Dim Master = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerMaster).Single()
        ClickToolbar(Master, "Add")
        Master.Controls.Find("TextboxName", True).First().Text = Name
        Dim State = CType(Master.Controls.Find("CmbState", True).First(), ComboBox)
        ' FindStringExact gives the index of the list entry "Tamil Nadu", which is then selected
        ' as the state.
        State.SelectedIndex = State.FindStringExact("Tamil Nadu")
        Master.Controls.Find("txtGSTNo", True).First().Text = Gstin
        ClickToolbar(Master, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Master.Dispose()
    End Sub

    <Test>
    Public Sub PlaceOfSupplyIsTheSuppliersState()
        ' Runs PlaceJob through ClientSession.InMessageLoop on the fixture's STA thread.
        ClientSession.InMessageLoop(AddressOf PlaceJob)
    End Sub

    ''' <summary>A supplier in Tamil Nadu saved through Supplier Master and picked on a bill: its state is the bill's place of
    ''' supply, on the screen, saved (StateId, name and code) and shown again when the bill is found.</summary>
    Private Shared Sub PlaceJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        LogIn()
        ' The supplier is saved with an empty GSTIN. Only its state matters here.
        SupplierFromMaster("PB Tamil Nadu " & N, "")

        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("txtLedgerName").Text = "PB Tamil Nadu " & N
        Answering(Sub() Press(Find("txtLedgerName"), Keys.Enter))
        ' Picking the supplier sets the bill's state box to Tamil Nadu and the state code to 33.
        Assert.That(Find("CmbState").Text & "," & Find("txtStateCode").Text, [Is].EqualTo("Tamil Nadu,33"), "the supplier's state is the place of supply")
        Find("txtPINo").Text = "INV" & N
        Find("TxtWarehouse").Text = "PB Store " & N
        Answering(Sub() Press(Find("TxtWarehouse"), Keys.Enter))
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "PB Item " & N
        Grid.SetActiveCell(6, 1)
        Answering(Sub() Press(Grid, Keys.Enter))
        Answering(Sub() TypeInto(Grid, 13, 1, "2"))
        ClickToolbar(Form, "Save")
        Dim BillNo = Find("txtPurNo").Text
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        ' The saved StateId is joined to StateMst. The state name, PlaceofSupply and StateCode
        ' must all agree with the screen.
        Assert.That(Rows("select S.StateName,H.PlaceofSupply,H.StateCode from Elmevex_PurchaseBill_Hdr H join StateMst S on S.StateId=H.StateId where H.PurNo='" & BillNo & "' and H.PurInvNo='INV" & N & "'"),
                    [Is].EqualTo("Tamil Nadu,Tamil Nadu,33"), "saved")
        Form.Dispose()
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Find("txtPurNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Find("txtPINo").Text & "," & Find("CmbState").Text, [Is].EqualTo("INV" & N & ",Tamil Nadu"), "found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ForeignCurrencyBillWithChargesDiscountLandingCostAndRoundOff()
        ' Runs CurrencyJob through ClientSession.InMessageLoop on the fixture's STA thread.
        ClientSession.InMessageLoop(AddressOf CurrencyJob)
    End Sub

    ''' <summary>
    ''' A currency saved through Masters > Currency at 80 is picked on a bill through the currency help and its rate typed
    ''' over with 82.50. The lines: 4 x PB Item at 12.55 (CGST and SGST 9%: 4.518 each, 4.52) and 10 x a second item
    ''' without tax at 3; two other charges of 6 and 4, freight 7, a bill discount of 5, landing cost 3, round-off ticked.
    ''' Net: 50.20 + 30 - 5 + 4.52 + 4.52 + 10 + 3 = 97.24, rounded to 97.00 (0.24 off); at 82.50 the gross is 6616.50,
    ''' the tax 745.80, the net 8002.50, the line rates 1035.38 and 247.50. The freight is kept, not counted in the net.
    ''' A new bill after it does not take over its other charges and landing cost. Found again, the bill shows these amounts,
    ''' and Edit + Save with nothing changed stores them again.
    ''' </summary>
    Private Shared Sub CurrencyJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        ' The second item comes from NewStoreAndItem and is typed as "PBF N item". The other
        ' charges are plain ledgers made with the next Customer_Id in group 23.
        Dim Item2 = ItemReceiptTest.NewStoreAndItem("PBF " & N).Split(","c)(1)
        For Each Charge As String In {"PB Packing ", "PB Insurance "}
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select isnull(max(Customer_Id),0)+1,'" & Charge & N & "',1,'Y','0',23 from ELMEVEX_CUSTOMER_MST returning Customer_Id")
        Next
        LogIn()
        frmLogin.FMain.MenuItemCurrency.PerformClick()
        Dim Currency = frmLogin.FMain.MdiChildren.OfType(Of FormCurrencyMaster).Single()
        ClickToolbar(Currency, "Add")
        ' Each entry is "control name:text", split at the colon. The last entry gives the currency
        ' an exchange rate of 80.
        For Each Box In {"TextBoxCode:D" & N, "txtcurrency:PB Dollar " & N, "txtSymbol:$", "textDecimal:2", "txtExchange:80"}
            Currency.Controls.Find(Box.Split(":"c)(0), True).First().Text = Box.Split(":"c)(1)
        Next
        ClickToolbar(Currency, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"), "the currency")
        Currency.Dispose()

        Dim Form = NewBill(N)
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails"), Charges As Object = Find("GrdOtherCharges")
        Find("txtCurrency").Text = "PB Dollar " & N
        ' F2 on txtCurrency opens the currency help. The check confirms it filled the currency
        ' name and its master rate of 80.00 with no message.
        Answering(Sub() Press(Find("txtCurrency"), Keys.F2))
        Assert.That(Messages & Find("txtCurrency").Text & "," & Find("txtExRate").Text, [Is].EqualTo("PB Dollar " & N & ",80.00"), "the currency help gave the currency and its rate")
        ' A help cell of a grid: its text typed, Enter picks.
        Dim Pick = Sub(G As Object, Col As Integer, Row As Integer, Text As String)
                       ' The text is set in the cell before it is made active, so the help started
                       ' by Enter searches for that text.
                       G.Col = Col : G.Row = Row : G.Text = Text
                       G.SetActiveCell(Col, Row)
                       Answering(Sub() Press(G, Keys.Enter))
                   End Sub
        Pick(Grid, 6, 1, "PB Item " & N)
        Answering(Sub() TypeInto(Grid, 13, 1, "4"))
        Answering(Sub() TypeInto(Grid, 15, 1, "12.55"))
        Pick(Grid, 6, 2, "PBF " & N & " item")
        Answering(Sub() TypeInto(Grid, 13, 2, "10"))
        Answering(Sub() TypeInto(Grid, 15, 2, "3"))
        ' The other details tab is selected before its charges grid and boxes are filled.
        CType(Find("tabBody"), TabControl).SelectedTab = Find("tpOthrDtls")
        Pick(Charges, 2, 1, "PB Packing " & N)
        Answering(Sub() TypeInto(Charges, 3, 1, "6"))
        Pick(Charges, 2, 2, "PB Insurance " & N)
        Answering(Sub() TypeInto(Charges, 3, 2, "4"))
        Find("TextBoxFreightCharge").Text = "7"
        Find("txtBillDisc").Text = "5"
        Find("txtLandingCost").Text = "3"
        CType(Find("CheckBoxRoundoff"), CheckBox).Checked = True
        ' The rate is typed over last, so every amount in the other currency is checked at 82.50
        ' rather than 80.
        Find("txtExRate").Text = "82.50"
        ' Gross 4 x 12.55 + 10 x 3 = 80.20, and 9% of 50.20 = 4.518, so 4.52 for each tax. At
        ' 82.50: 80.20 x 82.50 = 6616.50, the tax of 9.04 x 82.50 = 745.80, the net of 97.00 x
        ' 82.50 = 8002.50, and the line rates 12.55 x 82.50 = 1035.375, shown as 1035.38, and 3 x
        ' 82.50 = 247.50.
        Assert.That(String.Join(",", {"txtGrossAmt", "txtCGSTAmt", "txtSGSTAmt", "TxtOtherChargeAct", "CmbRoundoff", "txtRoundAmt", "txtNetAmt", "txtAmtAED", "txtVatAED", "txtNetAED"}.Select(Function(b) Find(b).Text)) &
                    "," & Cell(Grid, 18, 1) & "," & Cell(Grid, 18, 2), [Is].EqualTo("80.20,4.52,4.52,10.00,-,0.24,97.00,6616.50,745.80,8002.50,1035.38,247.50"), "the totals and the rates at 82.50")

        ClickToolbar(Form, "Save")
        Dim BillNo = Find("txtPurNo").Text
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        ' A shared FROM and WHERE clause selects this bill by number and invoice and joins its
        ' currency, so the currency name is checked by name.
        Dim Bill = "from Elmevex_PurchaseBill_Hdr H join CurrencyMaster M on M.CurrencyId=H.CURRENCY_ID where H.PurNo='" & BillNo & "' and H.PurInvNo='INV" & N & "'"
        Dim Header = "select M.Currency,H.EXCHANGE_RATE,H.Total_Amount,H.BillDisc,H.VatAmt,H.SGSTAmt,H.Othercharge,H.Total_FreightCharges,H.LandingCost,H.RoundOff,H.RoundOffAmt,H.NetAmt," &
                     "H.Total_Amount_AED,H.VAT_Amount_AED,H.Net_Amount_AED " & Bill
        Assert.That(Rows(Header), [Is].EqualTo("PB Dollar " & N & ",82.5000,80.2000,5.0000,4.5200,4.5200,10.0000,7.0000,3.0000,-,0.2400,97.0000,6616.5000,745.8000,8002.5000"), "the bill as entered")
        ' Lists each line as product id, quantity, rate, amount and RateinAED, then the other
        ' charges by descending amount: 6 before 4.
        Assert.That(Rows("select string_agg(concat_ws(' ',D.Product_Details_Id,D.Act_Qty,D.Act_Rate,D.Amount,D.RateinAED),';' order by D.Sl_No) from Elmevex_PurchaseBill_Dtl D where D.PurId=(select H.PurId " & Bill & ")") & "|" &
                    Rows("select string_agg(L.Customer_Name||' '||O.Amount,';' order by O.Amount desc) from Elmevex_PurchaseBill_OtherCharges O join ELMEVEX_CUSTOMER_MST L on L.Customer_Id=O.LedgerId where O.PurId=(select H.PurId " & Bill & ")"),
                    [Is].EqualTo(Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='PBI" & N & "'") & " 4.0000 12.5500 50.2000 1035.3800;" & Item2 & " 10.0000 3.0000 30.0000 247.5000|" &
                                 "PB Packing " & N & " 6.0000;PB Insurance " & N & " 4.0000"), "its lines and other charges")
        ClickToolbar(Form, "Add")
        ' After Add, the other charges total reads 0.00 and the landing cost box is empty.
        Assert.That(Find("TxtOtherChargeAct").Text & "," & Find("txtLandingCost").Text, [Is].EqualTo("0.00,"), "the next new bill starts without its charges and landing cost")
        ' Found again through its help it shows every amount as saved; Edit, then Save with nothing changed, stores the same.
        ClickToolbar(Form, "Mode")
        Find("txtPurNo").Text = BillNo
        Answering(Sub() Press(Find("txtPurNo"), Keys.Enter))
        Assert.That(String.Join(",", {"txtLandingCost", "TxtOtherChargeAct", "CmbRoundoff", "txtRoundAmt", "txtNetAmt", "txtAmtAED", "txtVatAED", "txtNetAED"}.Select(Function(b) Find(b).Text)),
                    [Is].EqualTo("3.00,10.00,-,0.24,97.00,6616.50,745.80,8002.50"), "found again as saved")
        ClickToolbar(Form, "Edit")
        ClickToolbar(Form, "Save")
        ' Edit and Save with nothing changed must store the same header values. This shows the
        ' loaded bill keeps its charges, landing cost, round-off and rates.
        Assert.That(Messages & Rows(Header), [Is].EqualTo("Record Saved : Bill No " & BillNo & ";PB Dollar " & N & ",82.5000,80.2000,5.0000,4.5200,4.5200,10.0000,7.0000,3.0000,-,0.2400,97.0000,6616.5000,745.8000,8002.5000"), "Edit and Save with nothing changed")
        ' Disposes the bill screen and frmLogin.FMain, the last forms this job uses.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
