' The Delivery Note Cancel job: Inventory > Delivery Note Cancel opens FormDeliveryChellanCancellation, which lists the
' challans of the dates that are not cancelled; the ticked ones are cancelled through DeliveryChellanCancellation
' (Cancellation "Y") and their goods come back to stock.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DeliveryChallanCancelTest

    <Test>
    Public Sub ChallanListedCancelledStockBack()
        ClientSession.InMessageLoop(AddressOf CancelJob)
    End Sub

    Private Shared Sub CancelJob()
        LogIn()
        Dim Day As New Date(2001, 3, 4), Name = "DCC " & Now.Ticks
        Dim Ids = ItemReceiptTest.NewStoreAndItem(Name).Split(","c), Store = Ids(0), Prod = Ids(1)
        ' A saved challan of 2 of the item from the store, stored directly (its line's trigger takes the goods out).
        Dim Id = Rows("insert into ELMEVEX_Delivery_Chellan_Header (Delivery_Chellan_Id,Delivery_Chellan_No,Delivery_Chellan_Date,Type,Company_Id,CBranch_Id,Customer_Id,Warehouse_Id,Total_Amount)" &
            " select coalesce(max(Delivery_Chellan_Id),0)+1,0,'" & Day.ToString("yyyyMMdd") & "','R'," & gblCompId & "," & gblBranchId & ",(select min(Customer_Id) from ELMEVEX_CUSTOMER_MST)," & Store &
            ",80 from ELMEVEX_Delivery_Chellan_Header returning Delivery_Chellan_Id")
        Rows("insert into ELMEVEX_Delivery_Chellan_Detail (Delivery_Chellan_Detail_Id,Delivery_Chellan_Id,Product_Details_Id,Quantity,Act_Qty,Rate,Amount)" &
            " select coalesce(max(Delivery_Chellan_Detail_Id),0)+1," & Id & "," & Prod & ",2,2,40,80 from ELMEVEX_Delivery_Chellan_Detail returning Delivery_Chellan_Detail_Id")
        Assert.That(ItemReceiptTest.Stock(Prod, Store), [Is].EqualTo("-2.0000"))

        Dim Form = SalesBillCancelTest.Listed(Of FormDeliveryChellanCancellation)(frmLogin.FMain.MenuItemDCCancellation, Day)
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Delivery Note to Cancel;"), "none ticked: refused")
        ClickToolbar(Form, "Help")
        Dim Grid = CType(Form.Controls.Find("GridDetails", True).First(), DataGridView)
        Dim Row = Function() Grid.Rows.Cast(Of DataGridViewRow).SingleOrDefault(Function(r) CStr(r.Cells("Delivery_Chellan_Id").Value) = Id)
        Row().Cells("Select").Value = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Do you want to cancel the selected Delivery Note(s) ?;Record Cancelled;"))
        Assert.That(Rows("select Cancellation from ELMEVEX_Delivery_Chellan_Header where Delivery_Chellan_Id=" & Id) & "," & ItemReceiptTest.Stock(Prod, Store), [Is].EqualTo("Y,0"), "cancelled, its stock back")
        Assert.That(Row(), [Is].Null, "a cancelled challan is no longer listed")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
