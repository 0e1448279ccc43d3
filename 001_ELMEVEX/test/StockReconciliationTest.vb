' The stock reconciliation job: Inventory > Stock Reconciliation opens FormItemDetails in its stock mode
' (D_StockDetails), which lists each product's opening, inward and outward quantities and its stock on hand from
' USP_Stock_Details_For_AllItemsMaster_Report; "Negative stock" keeps the products whose stock went below zero.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class StockReconciliationTest

    <Test>
    Public Sub StockOfEachProductReconciled()
        ClientSession.InMessageLoop(AddressOf ReconcileJob)
    End Sub

    ''' <summary>The grid line of the product: opening, inward, outward, on hand.</summary>
    Private Shared Function Line(ByVal Form As FormItemDetails, ByVal Name As String) As String
        With Form.GridStockDtls
            For Row As Integer = 1 To .MaxRows
                .Row = Row : .Col = 2
                If .Text <> Name Then Continue For
                Dim Cells As New List(Of String)
                For Each Col In {3, 5, 6, 7}
                    .Col = Col : Cells.Add(.Text)
                Next
                Return String.Join(",", Cells)
            Next
        End With
        Return ""
    End Function

    Private Shared Sub ReconcileJob()
        LogIn()
        ' An opening of 10 in a warehouse of the branch, 4 received and 16 sent out there: 2 short.
        Dim Name = "Reconcile Product " & Now.Ticks, Ids = OpeningStockTest.NewProductAndWarehouse(Name), Prod = Ids(0), Wh = Ids(1)
        Rows("insert into ELMEVEX_Branch_Wise_Opening_Balance (OpeningBal_Id,Company_id,Branch_id,WareHouseId,Product_Details_Id,Quantity) select coalesce(max(OpeningBal_Id),0)+1," & gblCompId & "," & gblBranchId & "," & Wh & "," & Prod & ",10 from ELMEVEX_Branch_Wise_Opening_Balance returning 1")
        Rows("insert into ELMEVEX_Inventory (TransType,TransId,CompanyId,BranchId,WarehouseId,Product_Details_Id,Inward,Outward) values (1,0," & gblCompId & "," & gblBranchId & "," & Wh & "," & Prod & ",4,0),(3,0," & gblCompId & "," & gblBranchId & "," & Wh & "," & Prod & ",0,16) returning 1")

        frmLogin.FMain.MenuItemStockReceonciliation.PerformClick()
        Dim Form = Application.OpenForms.OfType(Of FormItemDetails).Single()
        Application.DoEvents()
        Assert.That(Form.Tag, [Is].EqualTo("StockDetails"), "opened in its stock mode, the stock listed")
        Assert.That(Line(Form, Name), [Is].EqualTo("10,4,16,-2 "), "opening + inward - outward = on hand")

        Form.cbNegativeStock.Checked = True
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Line(Form, Name), [Is].EqualTo("10,4,16,-2 "), "listed among the negative stocks")
        Rows("delete from ELMEVEX_Inventory where Product_Details_Id=" & Prod & " returning 1")
        Rows("delete from ELMEVEX_Branch_Wise_Opening_Balance where Product_Details_Id=" & Prod & " returning 1")
        Rows("delete from ELMEVEX_Product_Details_MST where Product_Details_Id=" & Prod & " returning 1")
        Rows("delete from ELMEVEX_COMPANY_WAREHOUSE where Warehouse_Id=" & Wh & " returning 1")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
