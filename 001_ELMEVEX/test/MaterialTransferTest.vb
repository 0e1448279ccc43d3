' The transfer jobs: Inventory > Item Transfer To Warehouse opens FormMaterialTransfer, which saves a transfer through
' BranchTransferSave (stock out of the source warehouse); Item Transfer Receipt opens FormMaterialTransferReceipt,
' which takes that transfer in through MaterialTransferReceiptSave (stock into the destination). A transfer above the
' source's stock and a receipt above what was sent are refused; a deleted receipt takes its stock back out.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MaterialTransferTest

    <Test>
    Public Sub TransferThenReceiptMovesStock()
        ClientSession.InMessageLoop(AddressOf TransferJob)
    End Sub

    Private Shared Sub TransferJob()
        LogIn()
        Dim Name = "IT " & Now.Ticks
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Source = Ids(0), Prod = Ids(1)
        Dim Dest = ItemReceiptTest.NewStoreAndItem(Name & " to").Split(","c)(0)
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity) select coalesce(max(OpeningBal_Id),0)+1," &
             gblCompId & "," & gblBranchId & "," & Source & "," & Prod & ",10 from ELMEVEX_Branch_Wise_Opening_Balance returning OpeningBal_Id")

        frmLogin.FMain.MenuItemTransfer.PerformClick()
        Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialTransfer).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ClickToolbar(Form, "Add")
        Find("TxtWarehouse").Text = Name & " store" : ItemReceiptTest.Press(Find("TxtWarehouse"), Keys.Return)
        Find("TextBoxName").Text = Name & " to store" : ItemReceiptTest.Press(Find("TextBoxName"), Keys.Return)
        Dim Grid As Object = Find("GridDetails")
        Grid.SetActiveCell(4, 1) : Grid.Row = 1 : Grid.Col = 4 : Grid.Text = Name & " item"
        ItemReceiptTest.Press(Grid, Keys.Return)
        Grid.Row = 1 : Grid.Col = 9
        Assert.That(Grid.Text, [Is].EqualTo("10.00"), "the source's stock shown with the product")
        Grid.Col = 11 : Grid.Text = "15"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Transfer Qty Exceeds Stock : " & Name & " item;"), "more than the stock: refused")
        Grid.Row = 1 : Grid.Col = 11 : Grid.Text = "4"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Transfer = Find("TextBoxMTRNo").Text
        Assert.That(Rows("select H.WareHouse_Id,H.ToBranch_Id,D.Product_Id,D.Transfer_Qty from ELMEVEX_BrachReturn_Header as H inner join ELMEVEX_BrachReturn_Detail as D" &
                         " on D.Return_Id=H.Return_Id where H.Company_Id=" & gblCompId & " and H.Mtr_No=" & Val(Transfer)), [Is].EqualTo(Source & "," & Dest & "," & Prod & ",4.0000"))
        Assert.That(ItemReceiptTest.Stock(Prod, Source) & "," & ItemReceiptTest.Stock(Prod, Dest), [Is].EqualTo("6.0000,0"), "stock out of the source")
        Form.Dispose()

        frmLogin.FMain.MenuItemTransferReceipt.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialTransferReceipt).Single()
        ClickToolbar(Form, "Add")
        Find("TextBoxMtrNo").Text = Transfer : ItemReceiptTest.Press(Find("TextBoxMtrNo"), Keys.Return)
        Grid = Find("GridDetails")
        Grid.Row = 1 : Grid.Col = 4
        Assert.That(Grid.Text & "," & Find("TxtWarehouse").Text, [Is].EqualTo(Name & " item," & Name & " to store"), "the transfer's line, to its warehouse")
        Grid.Col = 15 : Grid.Text = "5"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Receipt Qty Exceeds Transfer Qty;"), "more than was sent: refused")
        Grid.Row = 1 : Grid.Col = 15 : Grid.Text = "4"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(ItemReceiptTest.Stock(Prod, Source) & "," & ItemReceiptTest.Stock(Prod, Dest), [Is].EqualTo("6.0000,4.0000"), "stock into the destination")

        Dim Receipt = Find("TextBoxTRNo").Text
        ClickToolbar(Form, "Mode")
        Find("TextBoxTRNo").Text = Receipt
        ClickToolbar(Form, "Help")
        Grid.Row = 1 : Grid.Col = 15
        Assert.That(Find("TextBoxMtrNo").Text & "," & Grid.Text, [Is].EqualTo(Transfer & ",4.00"), "the receipt found again")
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(ItemReceiptTest.Stock(Prod, Dest) & "," & Rows("select ReceiptQty from ELMEVEX_BrachReturn_Detail where Product_Id=" & Prod), [Is].EqualTo("0,0.0000"), "deleted: out again, to be received again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
