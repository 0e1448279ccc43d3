' Inventory > Delivery Note Return Receipt opens FormDeliveryReturnReceipt, which takes goods back against a saved
' delivery note through DCReturnSave: the return is stored, the goods come back into the note's warehouse and count as
' returned on the note's line. More than the note still has out is refused; a deleted return takes the goods out again.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DeliveryReturnTest

    ''' <summary>A saved delivery note of Qty of a new item, from a new warehouse holding 10, to a new customer; returns "warehouse,product,note no".</summary>
    Friend Shared Function NewNote(ByVal Name As String, ByVal Qty As Integer) As String
        ' A new store and item per call, so the stock and ReturnQty checks by product see only
        ' this note.
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Store = Ids(0), Prod = Ids(1)
        Dim Customer = SalesOrderTest.NewCustomer(Name)
        ' An opening balance of 10 of the item in the new store, under the current company and
        ' branch.
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity) select coalesce(max(OpeningBal_Id),0)+1," &
             gblCompId & "," & gblBranchId & "," & Store & "," & Prod & ",10 from ELMEVEX_Branch_Wise_Opening_Balance returning OpeningBal_Id")
        ' The note header gets the next id (max + 1) and number 0, against the new customer and
        ' store. It returns "id,number".
        Dim Note = Rows("insert into ELMEVEX_Delivery_Chellan_Header (Delivery_Chellan_Id,Delivery_Chellan_No,Delivery_Chellan_Date,Customer_Id,CBranch_Id,Company_Id,Warehouse_Id)" &
                        " select coalesce(max(Delivery_Chellan_Id),0)+1,0,now(),'" & Customer & "'," & gblBranchId & "," & gblCompId & "," & Store &
                        " from ELMEVEX_Delivery_Chellan_Header returning Delivery_Chellan_Id||','||Delivery_Chellan_No").Split(","c)
        ' One note line of Qty. Both UOM columns take the product's UOM, and Qty fills both
        ' Quantity and Act_Qty.
        Rows("insert into ELMEVEX_Delivery_Chellan_Detail (Delivery_Chellan_Detail_Id,Delivery_Chellan_Id,Product_Details_Id,UOM_Id,Act_UOM,Quantity,Act_Qty)" &
             " select coalesce(max(Delivery_Chellan_Detail_Id),0)+1," & Note(0) & "," & Prod & ",(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & ")," &
             "(select UOM_Id from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & ")," & Qty & "," & Qty & " from ELMEVEX_Delivery_Chellan_Detail returning Delivery_Chellan_Detail_Id")
        ' The caller gets the note's number, not its id, because the screens look notes up by
        ' number.
        Return Store & "," & Prod & "," & Note(1)
    End Function

    <Test>
    Public Sub ReturnSavedStockBackExcessRefused()
        ClientSession.InMessageLoop(AddressOf ReturnJob)
    End Sub

    Private Shared Sub ReturnJob()
        LogIn()
        Dim Name = "DRR " & Now.Ticks
        Dim Ids = NewNote(Name, 5).Split(","c), Store = Ids(0), Prod = Ids(1), Note = Ids(2)
        ' 10 in stock minus the 5 on the note gives 5, though the note was written straight into
        ' its tables.
        Assert.That(ItemReceiptTest.Stock(Prod, Store), [Is].EqualTo("5.0000"), "the note took 5 of 10 out")

        frmLogin.FMain.MenuItemDCReturn.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDeliveryReturnReceipt).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select DN No;"), "no note: refused")
        Find("TextBoxDCNo").Text = Note : ItemReceiptTest.Press(Find("TextBoxDCNo"), Keys.Return)
        Dim Grid As Object = Find("grdMain")
        ' Column 4 holds the item and column 9 the return quantity. It starts at all 5 the note
        ' sent out.
        Grid.Row = 1 : Grid.Col = 4
        Dim Line = Grid.Text
        Grid.Col = 9
        Assert.That(Line & "," & Grid.Text & "," & Find("TextBoxCustomerName").Text & "," & Find("TxtWarehouse").Text,
                    [Is].EqualTo(Name & " item,5.00," & Name & "," & Name & " store"), "the note's line, all of it to come back")
        ' Returning 6 against 5 sent out must be refused.
        Grid.Text = "6"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Return Qty Exceeds DN Qty;"), "more than went out: refused")
        Grid.Row = 1 : Grid.Col = 9 : Grid.Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' 5 left plus 3 returned gives 8 in the store, and the note's line counts 3 returned.
        Assert.That(ItemReceiptTest.Stock(Prod, Store) & "," & Rows("select ReturnQty from ELMEVEX_Delivery_Chellan_Detail where Product_Details_Id=" & Prod),
                    [Is].EqualTo("8.0000,3.0000"), "3 back in; counted as returned on the note")

        ' The receipt number is kept aside so it can be typed back after Mode to find the return
        ' again.
        Dim Receipt = Find("TextBoxDRRNo").Text
        ClickToolbar(Form, "Mode")
        Find("TextBoxDRRNo").Text = Receipt
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 9
        Assert.That(Find("TextBoxDCNo").Text & "," & Grid.Text, [Is].EqualTo(Note & ",3.00"), "the return found again")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        ' Deleting the return takes the 3 out again: 8 − 3 = 5, and ReturnQty goes back to 0.
        Assert.That(ItemReceiptTest.Stock(Prod, Store) & "," & Rows("select ReturnQty from ELMEVEX_Delivery_Chellan_Detail where Product_Details_Id=" & Prod),
                    [Is].EqualTo("5.0000,0.0000"), "deleted: out again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
