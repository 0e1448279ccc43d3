' The purchase order approval job: Approval > Purchase Order Approval opens FormPurchaseOrderApproval, which lists
' the purchase orders waiting for approval and approves the ticked ones through USP_POApproval.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseOrderApprovalTest

    <Test>
    Public Sub PurchaseOrderListedApproved()
        ' Job runs inside ClientSession.InMessageLoop, and the fixture's STA apartment is what the
        ' WinForms forms and the ActiveX spread grid need.
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        ' Now.Ticks makes the ledger name unique to this run, so the supplier text read back from
        ' the grid can only match this order.
        Dim Name = "POA Ledger " & Now.Ticks
        Dim SupplierId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' A purchase order waiting for approval, as the purchase order screen stores it.
        Dim Id = Rows("insert into ELMEVEX_PO_Header (PO_Id,PO_No,PO_Date,Company_Id,Branch_Id,Supplier_Id,CurrencyId,Net_Amount,APPROVED,ApprovedDate,ApprovedBy)" &
                      " select coalesce(max(PO_Id),0)+1,0,current_date," & gblCompId & "," & gblBranchId & "," & SupplierId & ",1,250,'N','19000101',0 from ELMEVEX_PO_Header returning PO_Id")

        frmLogin.FMain.MnuPurOrderApproval.PerformClick()
        ' Single fails the test unless exactly one approval form is open among the MDI children
        ' after the click.
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseOrderApproval).Single()
        ' Controls.Find with True searches the whole control tree, so the grid is found even
        ' inside panels; First throws if no control has that name.
        Dim Grid = CType(Form.Controls.Find("GrdDetails", True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Button As Func(Of String, Button) = Function(n) CType(Form.Controls.Find(n, True).First(), Button)

        ' Approving before any order is ticked must be refused with exactly one message and no
        ' save.
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Select the Purchase Order;"), "nothing ticked")
        ' Show Report loads the waiting orders into the grid and must raise no message.
        Answering(Sub() Button("ButtonShowReport").PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' Listed is re-evaluated on each call and returns the grid rows whose column 2 cell tag
        ' equals the new PO_Id; it leaves Grid.Row and Grid.Col moved as a side effect.
        Dim Listed = Function() Enumerable.Range(1, Grid.MaxRows).Where(Function(r)
                                                                             Grid.Row = r : Grid.Col = 2
                                                                             Return Grid.CellTag = Id
                                                                         End Function).ToList()
        ' Single proves the order is listed exactly once, and the cursor is then put on its
        ' supplier column.
        Grid.Row = Listed().Single() : Grid.Col = 4
        Assert.That(Grid.Text, [Is].EqualTo(Name), "listed with its supplier")
        ' Column 1 holds the tick box; setting its value to 1 selects the row for approval.
        Grid.Col = 1 : Grid.Value = 1
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' Rows returns the selected columns joined by commas, so approval must set APPROVED to Y,
        ' the approved date to today and the approver to the logged-in user.
        Assert.That(Rows("select APPROVED,to_char(ApprovedDate,'YYYYMMDD'),ApprovedBy from ELMEVEX_PO_Header where PO_Id=" & Id),
                    [Is].EqualTo("Y," & DtToYMD(Today) & "," & gblUserId))
        ' The grid is read again after the approval, so the approved order must have dropped out
        ' of the reloaded list.
        Assert.That(Listed(), [Is].Empty, "no longer waiting")

        ' The order is deleted before its supplier ledger, and the main form is disposed last.
        Rows("delete from ELMEVEX_PO_Header where PO_Id=" & Id)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & SupplierId)
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
