' Accounts > Credit Note (here through its twin in the Other menu) opens FormMaterialReturnfromcustomer, which takes
' goods back from a customer against a sales bill through ItemReturnFromCust: the note is stored, the goods come back
' into the bill's warehouse, the bill is credited with the note's amount and counts the goods as returned, the note is
' posted; more than the bill still has is refused; Delete takes it all back.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CreditNoteTest

    ''' <summary>A sales bill (numbered No) of 5 of a new item at 100 from a new warehouse, to a new customer; returns "warehouse,product,bill id".</summary>
    Friend Shared Function NewBill(ByVal Name As String, ByVal No As Long) As String
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Customer = SalesOrderTest.NewCustomer(Name)
        ' The header as the sales bill screen leaves it: every column filled ("" / 0 / now), then this bill's values.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header select (jsonb_populate_record(null::ELMEVEX_Sales_Bill_Header, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_sales_bill_header') || jsonb_build_object('sales_bill_id'," &
             "(select coalesce(max(Sales_Bill_Id),0)+1 from ELMEVEX_Sales_Bill_Header),'sales_bill_no'," & No & ",'type','R','fiscal_year','" & gblFiscalYear & "','company_id'," & gblCompId & ",'cbranch_id'," & gblBranchId &
             ",'customer_id'," & Customer & ",'warehouse_id'," & Ids(0) & ",'currencyid',(select min(CurrencyId) from CurrencyMaster where BaseCurrency='Y'),'exchange_rate',1,'net_amount',500,'cancellation','N'))).* returning Sales_Bill_Id")
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Act_UOM,Quantity,Act_Qty,Rate)" &
             " select coalesce(max(Sales_Bill_Detail_Id),0)+1," & Bill & "," & Ids(1) & ",(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Ids(1) & ")," &
             "(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Ids(1) & "),5,5,100 from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        Return Ids(0) & "," & Ids(1) & "," & Bill
    End Function

    <Test>
    Public Sub CreditNoteSavedStockBackBillCreditedExcessRefused()
        ClientSession.InMessageLoop(AddressOf NoteJob)
    End Sub

    Private Shared Sub NoteJob()
        LogIn()
        Dim No = 700000000 + Now.Ticks Mod 100000000
        Dim Ids = NewBill("CN " & No, No).Split(","c), Store = Ids(0), Prod = Ids(1), Bill = Ids(2)
        Dim Before = Val(ItemReceiptTest.Stock(Prod, Store))

        frmLogin.FMain.Other_CreditNote_ToolStripMenuItem1.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturnfromcustomer).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select Sales Bill No;"), "no bill: refused")
        Find("TxtSalesBillNo").Text = No : Answering(Sub() ItemReceiptTest.Press(Find("TxtSalesBillNo"), Keys.Return))
        Dim Grid As Object = Find("GridDetails")
        Grid.Row = 1 : Grid.Col = 4
        Dim Line = Grid.Text
        Grid.Col = 10
        Assert.That(Line & "," & Grid.Text & "," & Find("TextBoxName").Text & "," & Find("TxtWarehouse").Text,
                    [Is].EqualTo("CN " & No & " item,5.00,CN " & No & ",CN " & No & " store"), "the bill's line and party")
        Grid.Col = 13 : Grid.Text = "6"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Return Qty Exceeds Sold Qty;"), "more than was sold: refused")
        Grid.Row = 1 : Grid.Col = 13 : Grid.Text = "2"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Val(ItemReceiptTest.Stock(Prod, Store)) - Before, [Is].EqualTo(2), "2 back in")
        Assert.That(Rows("select Update_Credit_Note_Amount||','||(select Sec_SoldQty from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id=" & Bill & ") from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill),
                    [Is].EqualTo("200.0000,2.0000"), "the bill credited with 2 x 100, 2 counted as returned")
        Assert.That(Rows("select max(case when P.LedgerId=H.Customer_id then P.Credit end)||','||sum(P.Debit-P.Credit) from ELMEVEX_Acc_Posting P join tbl_Item_return_customer_header H on H.Return_id=P.VoucherId" &
                         " where P.VoucherType='CN' and P.VoucherId=" & Val(Find("TextBoxMRNo").Tag)), [Is].EqualTo("200.0000,0.0000"), "posted: the customer Cr 200, balanced")

        Dim Note = Find("TextBoxMRNo").Text
        ClickToolbar(Form, "Mode")
        Find("TextBoxMRNo").Text = Note
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 13
        Assert.That(Find("TxtSalesBillNo").Text & "," & Grid.Text & "," & Find("TextBoxNetAmount").Text, [Is].EqualTo(No & ",2.00,200.00"), "the note found again")
        Assert.That(PrintedRows(Form, "ItemReturnCustomer_Print_USP_ItemReturnCustomer_Detail_RdlcPrint", "Product_Details_Description", "Return_Qty", "Amount"), [Is].EqualTo("CN " & No & " item,2.0000,200.0000"), "printed")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Val(ItemReceiptTest.Stock(Prod, Store)) - Before & "," & Rows("select Update_Credit_Note_Amount from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill),
                    [Is].EqualTo("0,0.0000"), "deleted: the goods out again, the credit gone")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>
    ''' A note taken by keys: its bill by Enter in the bill number, another warehouse by Enter in the warehouse, 3 back at
    ''' 99.75 typed into the line (299.25); round-off ticked takes 0.25 off, unticked it is what is typed (0.75 added). Saved,
    ''' the note holds those amounts, and the 3 come back into the warehouse picked.
    ''' </summary>
    <Test>
    Public Sub NoteTakenByKeysWithRoundOff()
        ClientSession.InMessageLoop(AddressOf KeysJob)
    End Sub

    Private Shared Sub KeysJob()
        LogIn()
        Dim No = 700000000 + Now.Ticks Mod 100000000
        Dim Ids = NewBill("CK " & No, No).Split(","c), Store = Ids(0), Prod = Ids(1)
        Dim Other = ItemReceiptTest.NewStoreAndItem("CK2 " & No).Split(","c)(0)
        Dim Before = Val(ItemReceiptTest.Stock(Prod, Store))

        frmLogin.FMain.MenuItemItemReturnfromcus.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialReturnfromcustomer).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ClickToolbar(Form, "Add")
        Find("TxtSalesBillNo").Text = No : Answering(Sub() ItemReceiptTest.Press(Find("TxtSalesBillNo"), Keys.Return))
        Find("TxtWarehouse").Text = "CK2 " & No
        AdminScreensTest.Picking("CK2 " & No & " store", Sub() ItemReceiptTest.Press(Find("TxtWarehouse"), Keys.Return))
        Dim Grid As Object = Find("GridDetails")
        SalesBillTest.TypeInto(Grid, 13, 1, "3")
        SalesBillTest.TypeInto(Grid, 17, 1, "99.75")
        Dim Shown = Function() Find("txtRoundOff").Text & "," & Find("cmbRoundOff").Text & "," & Find("TextBoxNetAmount").Text
        CType(Find("CheckBoxRoundoff"), CheckBox).Checked = True
        Assert.That(Shown(), [Is].EqualTo("0.25,-,299.00"), "299.25 rounded")
        CType(Find("CheckBoxRoundoff"), CheckBox).Checked = False
        CType(Find("cmbRoundOff"), ComboBox).SelectedIndex = 0
        Find("txtRoundOff").Text = "0.75"
        Assert.That(Shown(), [Is].EqualTo("0.75,+,300.00"), "299.25 and 0.75 typed")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Note = Val(Find("TextBoxMRNo").Tag)
        Assert.That(Rows("select Warehouse_id,Total_Amount,RoundOff,RoundOffAmt,Round_off_status,Net_Amount from tbl_Item_return_customer_header where Return_id=" & Note),
                    [Is].EqualTo(Other & ",299.2500,+,0.7500,N,300.0000"))
        Assert.That(Rows("select Return_Qty,Rate,Amount from tbl_Item_return_customer_detail where Return_id=" & Note), [Is].EqualTo("3.0000,99.7500,299.2500"))
        Assert.That(ItemReceiptTest.Stock(Prod, Other) & "," & (Val(ItemReceiptTest.Stock(Prod, Store)) - Before), [Is].EqualTo("3.0000,0"), "back into the warehouse picked")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
