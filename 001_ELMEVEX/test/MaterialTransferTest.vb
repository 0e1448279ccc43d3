' The transfer jobs: Inventory > Item Transfer To Warehouse opens FormMaterialTransfer, which saves a transfer through
' BranchTransferSave (stock out of the source warehouse); Item Transfer Receipt opens FormMaterialTransferReceipt,
' which takes that transfer in through MaterialTransferReceiptSave (stock into the destination). A transfer above the
' source's stock, a receipt above what was sent and one into no warehouse or branch are refused; a deleted receipt takes
' its stock back out. The receipt's helps (transfer, branch, warehouses, its number) and its grid's product keys pick
' what it takes in.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class MaterialTransferTest

    ''' <summary>
    ''' A new item with 10 in a new warehouse ("Name store") and another warehouse ("Name to store"); the transfer screen
    ''' opened from its menu item on a new transfer of that item from the one to the other. Ids: source, destination, item.
    ''' </summary>
    Private Shared Function NewTransfer(ByVal Name As String, ByRef Ids As String()) As Form
        Dim Made = ItemReceiptTest.NewStoreAndItem(Name).Split(","c)
        Ids = {Made(0), ItemReceiptTest.NewStoreAndItem(Name & " to").Split(","c)(0), Made(1)}
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity) select coalesce(max(OpeningBal_Id),0)+1," &
             gblCompId & "," & gblBranchId & "," & Ids(0) & "," & Ids(2) & ",10 from ELMEVEX_Branch_Wise_Opening_Balance returning OpeningBal_Id")

        frmLogin.FMain.MenuItemTransfer.PerformClick()
        Dim Form As Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialTransfer).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        ClickToolbar(Form, "Add")
        Find("TxtWarehouse").Text = Name & " store" : ItemReceiptTest.Press(Find("TxtWarehouse"), Keys.Return)
        Find("TextBoxName").Text = Name & " to store" : ItemReceiptTest.Press(Find("TextBoxName"), Keys.Return)
        Dim Grid As Object = Find("GridDetails")
        Grid.SetActiveCell(4, 1) : Grid.Row = 1 : Grid.Col = 4 : Grid.Text = Name & " item"
        ItemReceiptTest.Press(Grid, Keys.Return)
        Return Form
    End Function

    <Test>
    Public Sub TransferThenReceiptMovesStock()
        ClientSession.InMessageLoop(AddressOf TransferJob)
    End Sub

    Private Shared Sub TransferJob()
        LogIn()
        Dim Name = "IT " & Now.Ticks
        Dim Ids As String() = Nothing
        Dim Form As Form = NewTransfer(Name, Ids)
        Dim Source = Ids(0), Dest = Ids(1), Prod = Ids(2)
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Grid As Object = Find("GridDetails")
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

    <Test>
    Public Sub ReceiptThroughItsHelpsAndGridKeys()
        ClientSession.InMessageLoop(AddressOf ReceiptHelpsJob)
    End Sub

    ''' <summary>
    ''' 4 of 10 sent from one warehouse to the other; the receipt picks its transfer, branch and warehouses through their
    ''' helps (with its receiving warehouse, then its branch, typed empty Save refuses it and stores no receipt), drops
    ''' the line by emptying its product, brings it back through the product help and takes in 3; found
    ''' again by Enter in its number; Escape on the toolbar closes the screen.
    ''' </summary>
    Private Shared Sub ReceiptHelpsJob()
        LogIn()
        Dim Name = "ITH " & Now.Ticks
        Dim Ids As String() = Nothing
        Dim Form As Form = NewTransfer(Name, Ids)
        Dim Stocks = Function() ItemReceiptTest.Stock(Ids(2), Ids(0)) & "," & ItemReceiptTest.Stock(Ids(2), Ids(1))
        Assert.That(Stocks(), [Is].EqualTo("10.0000,0"), "before: 10 at the source, none at the destination")
        Dim Grid As Object = Form.Controls.Find("GridDetails", True).First()
        Grid.Row = 1 : Grid.Col = 11 : Grid.Text = "4"
        ClickToolbar(Form, "Save")
        Dim Transfer = Form.Controls.Find("TextBoxMTRNo", True).First().Text
        Form.Dispose()
        Assert.That(Stocks(), [Is].EqualTo("6.0000,0"), "sent: 4 out of the source")

        frmLogin.FMain.MenuItemTransferReceipt.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormMaterialTransferReceipt).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Raise = Sub(Target As Control, Handler As String, Args As EventArgs) GetType(Control).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
        ' A box typed empty (it forgets its pick), then a name typed and Enter: its help picks that one.
        Dim Retyped = Sub(Box As String, Text As String)
                          Find(Box).Text = "" : Raise(Find(Box), "OnKeyUp", New KeyEventArgs(Keys.Back))
                          Find(Box).Text = Text : SalesBillTest.Press(Find(Box), Keys.Enter)
                      End Sub
        ' A box typed empty, then Save: the message, the box focused, the receipts stored of the transfer.
        Dim Refused = Function(Box As String)
                          Find(Box).Text = "" : Raise(Find(Box), "OnKeyUp", New KeyEventArgs(Keys.Back))
                          ClickToolbar(Form, "Save")
                          Return Messages & Form.ActiveControl.Name & "," & Rows("select count(*) from ELMEVEX_MaterialTransfer_Header where MTR_No=" & Val(Find("TextBoxMtrNo").Tag))
                      End Function
        ClickToolbar(Form, "Add")
        Find("TextBoxMtrNo").Text = Transfer : SalesBillTest.Press(Find("TextBoxMtrNo"), Keys.Enter)
        Retyped("TextBoxName", Name & " store")
        Assert.That(Refused("TxtWarehouse"), [Is].EqualTo("Please Select To Warehouse;TxtWarehouse,0"), "no receiving warehouse: refused")
        Retyped("TxtWarehouse", Name & " to store")
        Assert.That(Refused("TextBoxBranchName"), [Is].EqualTo("Please Select the Branch;TextBoxBranchName,0"), "no receiving branch: refused")
        AdminScreensTest.Picking(gblBranchDet.Branch_Name, Sub() Raise(Find("LabelBranch"), "OnClick", EventArgs.Empty))
        Grid = Find("GridDetails")
        Grid.SetActiveCell(4, 1) : Grid.Row = 1 : Grid.Col = 4 : Grid.Text = ""
        Raise(Grid, "OnKeyUp", New KeyEventArgs(Keys.Back))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Receive Qty;"), "the line's product emptied: no line left")
        SalesBillTest.Picking(Sub(List) List.Items(0).Checked = True, Sub() SalesBillTest.Press(Grid, Keys.F2))
        Assert.That(SalesBillTest.Cell(Grid, 4, 1) & "," & SalesBillTest.Cell(Grid, 12, 1) & "," & SalesBillTest.Cell(Grid, 15, 1), [Is].EqualTo(Name & " item,4.00,4.00"), "the transfer's line back")
        Grid.Row = 1 : Grid.Col = 15 : Grid.Text = "3"
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stocks(), [Is].EqualTo("6.0000,3.0000"), "received: 3 into the destination")
        Assert.That(Rows("select Branch_Id,FromBranch_Id,WareHouse_Id from ELMEVEX_MaterialTransfer_Header where Mt_Return_Id=" & Val(Find("TextBoxTRNo").Tag)),
                    [Is].EqualTo(gblBranchId & "," & Ids(0) & "," & Ids(1)), "the branch and warehouses the helps picked")

        Dim Receipt = Find("TextBoxTRNo").Text
        ClickToolbar(Form, "Mode")
        Find("TextBoxTRNo").Text = Receipt : SalesBillTest.Press(Find("TextBoxTRNo"), Keys.Enter)
        Assert.That(Find("TextBoxMtrNo").Text & "," & Find("TextBoxBranchName").Text & "," & Find("TextBoxName").Text & "," & Find("TxtWarehouse").Text & "," & SalesBillTest.Cell(Grid, 15, 1),
                    [Is].EqualTo(Transfer & "," & gblBranchDet.Branch_Name & "," & Name & " store," & Name & " to store,3.00"), "the receipt found again")
        SalesBillTest.Press(Find("tbrGeneral"), Keys.Escape)
        Assert.That(Messages & Form.IsDisposed, [Is].EqualTo(Trim(Global_StrCloseMessage) & ";True"), "closed, asked first")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
