' The payment request approval job: Approval > Payment Request Approval opens FormPaymentApproval, which lists the
' requests waiting for approval and approves the ticked ones through USP_PaymentReqApproval.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PaymentApprovalTest

    <Test>
    Public Sub RequestListedApproved()
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        Dim Name = "PA Ledger " & Now.Ticks
        Dim LedgerId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' A request waiting for approval, as the payment request screen stores it.
        Dim Id = Rows("insert into Elmevex_PaymentReq_Header (PaymentReq_Id,PaymentReq_NO,PaymentReq_Date,Company_Id,Branch_Id,Approve)" &
                      " select coalesce(max(PaymentReq_Id),0)+1,0,current_date," & gblCompId & "," & gblBranchId & ",'N' from Elmevex_PaymentReq_Header returning PaymentReq_Id")
        ' The detail row ties the request to the new ledger for 250; the grid's ledger and amount
        ' columns come from it. The header above was written with Approve 'N', which keeps it
        ' waiting.
        Rows("insert into Elmevex_PaymentReq_Detail (PaymentReq_Detail_Id,PaymentReq_Id,Ledger_Id,BillNo,Req_Amount)" &
             " select coalesce(max(PaymentReq_Detail_Id),0)+1," & Id & "," & LedgerId & ",0,250 from Elmevex_PaymentReq_Detail")

        frmLogin.FMain.MenuItemPaymentReqApproval.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPaymentApproval).Single()
        ' The opened screen must carry Tag "R", the same tag the note approval screens carry.
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        Dim Grid = CType(Form.Controls.Find("GrdDetails", True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Button As Func(Of String, Button) = Function(n) CType(Form.Controls.Find(n, True).First(), Button)
        ' RowOf returns the first row whose column 2 tag equals the request id, or 0 when none
        ' does; it leaves Grid.Row and Grid.Col moved.
        Dim RowOf As Func(Of Integer) = Function() Enumerable.Range(1, Grid.MaxRows).FirstOrDefault(Function(r)
                                                                                                  Grid.Row = r : Grid.Col = 2
                                                                                                  Return Grid.CellTag = Id
                                                                                              End Function)

        ' With no list shown and nothing ticked, Approve must give only the "Please Select"
        ' message.
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Select the Payment Request;"), "nothing ticked")
        Answering(Sub() Button("ButtonShowReport").PerformClick())
        Dim Row = RowOf()
        Assert.That(Row, [Is].GreaterThan(0), "listed")
        Grid.Row = Row : Grid.Col = 4
        Assert.That(Grid.Text, [Is].EqualTo(Name), "with its ledger")
        Grid.Col = 5
        ' Val turns the amount text into a number, so a form such as "250.00" still equals 250.
        Assert.That(Val(Grid.Text), [Is].EqualTo(250))
        ' Ticking column 1 selects this request alone for approval.
        Grid.Col = 1 : Grid.Value = 1
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' The date is formatted YYYYMMDD to compare with DtToYMD(Today); the three columns are
        ' joined with commas by Rows.
        Assert.That(Rows("select Approve,to_char(ApproveDate,'YYYYMMDD'),Approve_By from Elmevex_PaymentReq_Header where PaymentReq_Id=" & Id),
                    [Is].EqualTo("Y," & DtToYMD(Today) & "," & gblUserId))
        ' RowOf gives 0 once no listed row carries the id, which shows the request is no longer
        ' waiting.
        Assert.That(RowOf(), [Is].EqualTo(0), "no longer waiting")

        ' The detail is deleted before its header, then the ledger.
        Rows("delete from Elmevex_PaymentReq_Detail where PaymentReq_Id=" & Id)
        Rows("delete from Elmevex_PaymentReq_Header where PaymentReq_Id=" & Id)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & LedgerId)
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
