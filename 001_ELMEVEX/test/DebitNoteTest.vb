' Accounts > Debit Note opens FormMaterialReturn, which sends goods back to a supplier against a purchase bill through
' SuppilerReturnSave: the note is stored, the goods go out of the bill's warehouse, the bill is debited with the note's
' amount and counts the goods as returned, the note is posted; more than the bill still has is refused; Delete takes
' it all back.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment because the jobs drive WinForms forms and key
''' presses.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DebitNoteTest

    ''' <summary>A purchase bill (numbered No) of 5 of a new item at 80 into a new warehouse, from a new party; returns "warehouse,product,bill id".</summary>
    Friend Shared Function NewBill(ByVal Name As String, ByVal No As Long) As String
        ' NewStoreAndItem gives "warehouse,product"; the supplier is a new customer with the same
        ' name.
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Supplier = SalesOrderTest.NewCustomer(Name)
        ' The header as the purchase bill screen leaves it: every column filled ("" / 0 / now), then this bill's values.
        Dim Bill = Rows("insert into Elmevex_PurchaseBill_Hdr select (jsonb_populate_record(null::Elmevex_PurchaseBill_Hdr, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_purchasebill_hdr') || jsonb_build_object('purid'," &
             "(select coalesce(max(PurId),0)+1 from Elmevex_PurchaseBill_Hdr),'purno','" & No & "','purinvno','INV" & No & "','supplier_id'," & Supplier & ",'company_id'," & gblCompId & ",'branch_id'," & gblBranchId &
             ",'warehouse_id'," & Ids(0) & ",'finyear','" & gblFiscalYear & "','currency_id',(select min(CurrencyId) from CurrencyMaster where BaseCurrency='Y'),'exchange_rate',1,'net_amount',400))).* returning PurId")
        ' One line of 5 at 80, with the product's own UOM as both UOM and actual UOM; 5 x 80 =
        ' 400, the header's net amount.
        Rows("insert into Elmevex_PurchaseBill_Dtl (PurDtlId,PurId,Product_Details_Id,UOM_Id,Act_UOM,Quantity,Act_Qty,Purchase_Rate)" &
             " select coalesce(max(PurDtlId),0)+1," & Bill & "," & Ids(1) & ",(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Ids(1) & ")," &
             "(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Ids(1) & "),5,5,80 from Elmevex_PurchaseBill_Dtl returning PurDtlId")
        ' The result order is warehouse, product, bill id; callers split on commas in that order.
        Return Ids(0) & "," & Ids(1) & "," & Bill
    End Function

    <Test>
    Public Sub DebitNoteSavedStockOutBillDebitedExcessRefused()
        ClientSession.InMessageLoop(AddressOf NoteJob)
    End Sub

    Private Shared Sub NoteJob()
        LogIn()
        ' Ticks Mod 100000000 lies in 0..99999999, so No lies in 700000000..799999999. This gives
        ' a bill number that differs between runs.
        Dim No = 700000000 + Now.Ticks Mod 100000000
        Dim Ids = NewBill("DN " & No, No).Split(","c), Store = Ids(0), Prod = Ids(1), Bill = Ids(2)
        ' Stock is read before the save, so the checks measure the change rather than an absolute
        ' level.
        Dim Before = Val(ItemReceiptTest.Stock(Prod, Store))
        ' One query gives "debited amount,returned quantity" for the bill: the header's amount and
        ' its one line's ReturnQty.
        Dim Bills = "select Update_Debit_Note_Amount||','||(select ReturnQty from Elmevex_PurchaseBill_Dtl where PurId=" & Bill & ") from Elmevex_PurchaseBill_Hdr where PurId=" & Bill

        frmLogin.FMain.MenuItemMaterialReturn.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturn).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ClickToolbar(Form, "Add")
        ' Return in the bill number box loads the bill's line, party and warehouse into the form.
        Find("TxtPurchaseBillNo").Text = No : Answering(Sub() ItemReceiptTest.Press(Find("TxtPurchaseBillNo"), Keys.Return))
        ' The grid is late-bound as Object and driven through its Row, Col and Text properties.
        Dim Grid As Object = Find("GridDetails")
        ' Column 4 holds the item and column 11 the quantity bought (5.00).
        Grid.Row = 1 : Grid.Col = 4
        Dim Line = Grid.Text
        Grid.Col = 11
        Assert.That(Line & "," & Grid.Text & "," & Find("TextBoxName").Text & "," & Find("TxtWarehouse").Text,
                    [Is].EqualTo("DN " & No & " item,5.00,DN " & No & ",DN " & No & " store"), "the bill's line and party")
        ' Column 14 is the return quantity; 6 is more than the 5 bought.
        Grid.Col = 14 : Grid.Text = "6"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Return Qty Exceeds Purchase Qty;"), "more than was bought: refused")
        ' Row and column are set again before writing 2, which is within the 5 bought.
        Grid.Row = 1 : Grid.Col = 14 : Grid.Text = "2"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Before - Val(ItemReceiptTest.Stock(Prod, Store)), [Is].EqualTo(2), "2 out")
        ' 2 x 80 = 160 debited to the bill, and 2 counted as returned on its line.
        Assert.That(Rows(Bills), [Is].EqualTo("160.0000,2.0000"), "the bill debited with 2 x 80, 2 counted as returned")
        ' The note number box's Tag holds the return id, which is the postings' VoucherId.
        Dim Id = Val(Find("TextBoxMRNo").Tag)
        ' The fields are the supplier's debit, the net of debits minus credits (0 when balanced)
        ' and the names of credited ledgers, with 'ledger 0' where no customer row matches.
        Dim Posted = "select max(case when P.LedgerId=H.Supp_Id then P.Debit end)||','||sum(P.Debit-P.Credit)||','||string_agg(case when P.Credit<>0 then coalesce(C.Customer_Name,'ledger 0') end,',')" &
                     " from ELMEVEX_Acc_Posting P join ELMEVEX_MaterialReturn_Header H on H.Return_Id=P.VoucherId left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=P.LedgerId" &
                     " where P.VoucherType='DN' and P.VoucherId=" & Id
        ' The supplier is debited 160, Purchase Accounts is credited, and the net is 0.
        Assert.That(Rows(Posted), [Is].EqualTo("160.0000,0.0000,Purchase Accounts"), "posted: the supplier Dr 160, the first-start Purchase Accounts ledger Cr, balanced")

        Dim Note = Find("TextBoxMRNo").Text
        ' Mode, then the note number, then Help reloads the saved note from the store.
        ClickToolbar(Form, "Mode")
        Find("TextBoxMRNo").Text = Note
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 14
        ' The reloaded note shows the bill number, return quantity 2.00 and net 160.00.
        Assert.That(Find("TxtPurchaseBillNo").Text & "," & Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(No & ",2.00,160.00"), "the note found again")
        Assert.That(PrintedRows(Form, "MaterialReturn_Print_USP_MaterialReturn_Detail_RdlcPrint", "Product_Details_Description", "Return_Qty", "Amount"), [Is].EqualTo("DN " & No & " item,2.0000,160.0000"), "printed")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Deleting brings the stock change back to 0, with the debited amount and returned
        ' quantity both 0.
        Assert.That(Val(ItemReceiptTest.Stock(Prod, Store)) - Before & "," & Rows(Bills), [Is].EqualTo("0,0.0000,0.0000"), "deleted: all back")
        Assert.That(Rows("select count(*) from ELMEVEX_Acc_Posting where VoucherType='DN' and VoucherId=" & Id), [Is].EqualTo("0"), "no postings left")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub DebitNoteByAltKeys()
        ClientSession.InMessageLoop(AddressOf AltKeysJob)
    End Sub

    ''' <summary>The screen's Alt keys press its toolbar: Alt+N a new note, Alt+S saves it, Alt+X closes the screen, asked first.</summary>
    Private Shared Sub AltKeysJob()
        LogIn()
        ' The same numbering as the other job gives this run's bill its own number.
        Dim No = 700000000 + Now.Ticks Mod 100000000
        Dim Ids = NewBill("DNA " & No, No).Split(","c), Store = Ids(0), Prod = Ids(1)
        Dim Before = Val(ItemReceiptTest.Stock(Prod, Store))
        frmLogin.FMain.MenuItemMaterialReturn.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturn).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ' Alt+N starts a new note, as the toolbar's Add would.
        SalesBillTest.Press(Form, Keys.Alt Or Keys.N)
        Find("TxtPurchaseBillNo").Text = No : SalesBillTest.Press(Find("TxtPurchaseBillNo"), Keys.Return)
        Dim Grid As Object = Find("GridDetails")
        Grid.Row = 1 : Grid.Col = 14 : Grid.Text = "2"
        ' Alt+S saves, so the save message and the stock change follow as with the toolbar.
        SalesBillTest.Press(Form, Keys.Alt Or Keys.S)
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Before - Val(ItemReceiptTest.Stock(Prod, Store)) & "," & Rows("select Return_Qty from ELMEVEX_MaterialReturn_Detail where Return_Id=" & Val(Find("TextBoxMRNo").Tag)),
                    [Is].EqualTo("2,2.0000"), "the note saved: 2 out")
        SalesBillTest.Press(Form, Keys.Alt Or Keys.X)
        ' The close question is shown first, trimmed as Messages holds it, and afterwards the form
        ' is disposed.
        Assert.That(Messages & Form.IsDisposed, [Is].EqualTo(Trim(Global_StrCloseMessage) & ";True"), "closed, asked first")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
