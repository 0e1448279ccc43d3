' The sales order approval job: Approval > Sales Order Approval opens FormSalesOrderApproval, which lists the
' unapproved orders of the branch; a double-click on an order's number opens it in the sales order screen, where it
' is approved and saved, and it is then listed as approved.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs in a single-threaded apartment, which Windows Forms controls need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesOrderApprovalTest

    ''' <summary>Approves this order as a user does: its row in the pending list double-clicked, Approve ticked on the order, saved.</summary>
    Friend Shared Sub ApproveFromList(ByVal OrderId As String)
        frmLogin.FMain.MenuItemSalesOrderApproval.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderApproval).Single()
        Form.RadioButtonPending.Checked = True
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Dim Grid = Form.GrdDetails
        ' First throws if the order is not listed. Each probe moves Grid.Row and Grid.Col, and the
        ' column-1 CellTag is compared through Val, so the order id is compared as a number.
        Dim Row = Enumerable.Range(1, Grid.MaxRows).First(Function(r)
                                                               Grid.Row = r : Grid.Col = 1
                                                               Return Val(Grid.CellTag) = Val(OrderId)
                                                           End Function)
        Grid.SetActiveCell(1, Row)
        ' The handler is read from DblClickEvent, the private field VB generates for the DblClick
        ' event, and invoked with column 1 and the found row, as a user's double-click would raise
        ' it.
        Dim DblClick = CType(Grid.GetType().GetField("DblClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grid), [Delegate])
        Answering(Sub() DblClick.DynamicInvoke(Grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent With {.col = 1, .row = Row}))
        ' The order opens among Application.OpenForms, not among the main window's MDI children.
        Dim Order1 = Application.OpenForms.OfType(Of FormPurchaseOrder1).Single()
        ClickToolbar(Order1, "Edit")
        CType(Order1.Controls.Find("CheckBoxApporve", True).First(), CheckBox).Checked = True
        ClickToolbar(Order1, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"), "approved")
        Order1.Dispose()
        Form.Dispose()
    End Sub

    <Test>
    Public Sub PendingOrderListedApprovedAndStored()
        ClientSession.InMessageLoop(AddressOf ApprovalJob)
    End Sub

    Private Shared Sub ApprovalJob()
        LogIn()
        Dim Name = "SO approve " & Now.Ticks
        Dim Order = SalesOrderTest.NewOrder(Name).Split(","c)
        ' The new order gets one detail line, 2 x 250 = 500, with the next detail id, the lowest
        ' product id and the lowest UOM id (1 if there is none).
        Rows("insert into ELMEVEX_SalesOrder_Dtl (Order_Dtl_ID,Order_Id,Product_Id,UOM_Id,Order_Qty,Act_Qty,Rate,Act_Rate,Amount) select coalesce(max(Order_Dtl_ID),0)+1," & Order(0) &
             ",(select min(Product_Details_Id) from ELMEVEX_Product_Details_MST),(select coalesce(min(UOM_Id),1) from ELMEVEX_UOM_MST),2,2,250,250,500 from ELMEVEX_SalesOrder_Dtl")
        frmLogin.FMain.MenuItemSalesOrderApproval.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderApproval).Single()
        Form.RadioButtonPending.Checked = True
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Dim Grid = Form.GrdDetails
        ' FirstOrDefault returns 0 when no row carries the order id; grid rows start at 1, so 0
        ' can only mean not listed.
        Dim Listed = Function() Enumerable.Range(1, Grid.MaxRows).FirstOrDefault(Function(r)
                                                                                     Grid.Row = r : Grid.Col = 1
                                                                                     Return Val(Grid.CellTag) = Val(Order(0))
                                                                                 End Function)
        Dim Row = Listed()
        Assert.That(Row, [Is].Not.EqualTo(0), "the unapproved order listed")
        ' Column 3 must show the customer name and column 11 the approval status.
        Grid.Col = 3 : Assert.That(Grid.Text, [Is].EqualTo(Name))
        Grid.Col = 11 : Assert.That(Grid.Text, [Is].EqualTo("Not Approved"))

        ' A double-click on its number opens the order, as the grid raises it.
        Grid.SetActiveCell(1, Row)
        Dim DblClick = CType(Grid.GetType().GetField("DblClickEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Grid), [Delegate])
        Answering(Sub() DblClick.DynamicInvoke(Grid, New AxFPSpreadADO._DSpreadEvents_DblClickEvent With {.col = 1, .row = Row}))
        Dim Order1 = Application.OpenForms.OfType(Of FormPurchaseOrder1).Single()
        Assert.That(CStr(Order1.Controls.Find("txtSalesOrderNo", True).First().Tag), [Is].EqualTo(Order(0)), "the order opened")
        ClickToolbar(Order1, "Edit")
        CType(Order1.Controls.Find("CheckBoxApporve", True).First(), CheckBox).Checked = True
        ClickToolbar(Order1, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        ' Rows is expected to give "Y,<user id>,true", with the approve date compared to today
        ' inside the query.
        Assert.That(Rows("select Approve,ApproveBy,ApproveDate=current_date from ELMEVEX_SalesOrder_Hdr where Order_Id=" & Order(0)), [Is].EqualTo("Y," & gblUserId & ",true"))
        Order1.Dispose()

        Form.RadioButtonApproved.Checked = True
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' Listed reads Grid again, so after the refresh it searches the approved list.
        Row = Listed()
        Assert.That(Row, [Is].Not.EqualTo(0), "listed as approved")
        Grid.Row = Row : Grid.Col = 11
        Assert.That(Grid.Text, [Is].EqualTo("Approved"))
        Form.Dispose()

        ' Another user lists it: Approved By names the user who approved it.
        Dim Approver = gblUserName
        Dim User = UserAdminTest.NewUser("SOA")
        ' The newest user, the one with the highest User_Id, is taken as the one just registered.
        Dim Code = Rows("select User_Code from ELMEVEX_User_Mst where User_Id = (select max(User_Id) from ELMEVEX_User_Mst)")
        User.Dispose()
        frmLogin.FMain.Dispose()
        ' The password is "pw" plus the code after its first three characters, so a code of ABC5
        ' gives pw5.
        LogIn(User:=Code, Password:="pw" & Code.Substring(3))
        frmLogin.FMain.MenuItemSalesOrderApproval.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderApproval).Single()
        Form.RadioButtonApproved.Checked = True
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' The form is new, so Grid must point at its grid before Listed runs.
        Grid = Form.GrdDetails
        Row = Listed()
        ' Messages must be empty, so the joined text starts with "True" only when the order was
        ' found; column 10 must name the approving user.
        Assert.That(Messages & (Row > 0) & "," & SalesBillTest.Cell(Grid, 10, Row), [Is].EqualTo("True," & Approver), "listed with its approver")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
