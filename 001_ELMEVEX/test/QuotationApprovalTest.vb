' The quotation approval job: Approval > Quotation Approval opens FormQuotationApproval, which lists the quotations
' waiting for approval and approves the ticked ones through USP_QuotationApproval.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class QuotationApprovalTest

    <Test>
    Public Sub QuotationListedApproved()
        ' Job runs inside ClientSession.InMessageLoop; the fixture's STA apartment is what
        ' WinForms forms and the ActiveX spread grid on them require.
        ClientSession.InMessageLoop(AddressOf Job)
    End Sub

    Private Shared Sub Job()
        LogIn()
        ' The ticks make the ledger name unique to this run, so the grid check by customer name
        ' below can only match this quotation's row.
        Dim Name = "QA Ledger " & Now.Ticks
        Dim CustomerId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' A quotation waiting for approval, as the quotation screen stores it.
        Dim Id = Rows("insert into ELMEVEX_Quotation_Header (Quotation_Id,Quotation_No,Quotation_Date,Company_Id,Branch_Id,Customer_Id,NetAmount,Approve,ApproveDate,Approve_By)" &
                      " select coalesce(max(Quotation_Id),0)+1,0,current_date," & gblCompId & "," & gblBranchId & "," & CustomerId & ",250,'N','19000101',0 from ELMEVEX_Quotation_Header returning Quotation_Id")

        frmLogin.FMain.MenuItemQuotationApproval.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormQuotationApproval).Single()
        Dim Grid = CType(Form.Controls.Find("GrdDetails", True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Button As Func(Of String, Button) = Function(n) CType(Form.Controls.Find(n, True).First(), Button)

        ' Approve with no row ticked must be refused with exactly this one message; Messages holds
        ' each box's text followed by ";".
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Select the Quotation;"), "nothing ticked")
        Answering(Sub() Button("ButtonShowReport").PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' Searches rows 1 to MaxRows (the spread grid counts rows from 1) for the one whose
        ' column-2 tag is the new quotation's id; Single fails if it is listed zero times or more
        ' than once.
        Dim Row = Enumerable.Range(1, Grid.MaxRows).Single(Function(r)
                                                                Grid.Row = r : Grid.Col = 2
                                                                Return Grid.CellTag = Id
                                                            End Function)
        Grid.Col = 4
        Assert.That(Grid.Text, [Is].EqualTo(Name), "listed with its customer")
        ' Setting the column-1 check cell to 1 ticks the row, so Approve now has this quotation to
        ' work on.
        Grid.Col = 1 : Grid.Value = 1
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' Approval must write 'Y', today's date and the logged-in user; the date is compared as
        ' YYYYMMDD on both sides, through to_char and DtToYMD.
        Assert.That(Rows("select Approve,to_char(ApproveDate,'YYYYMMDD'),Approve_By from ELMEVEX_Quotation_Header where Quotation_Id=" & Id),
                    [Is].EqualTo("Y," & DtToYMD(Today) & "," & gblUserId))
        ' The grid is searched again after approving: the quotation must have left the waiting
        ' list.
        Assert.That(Enumerable.Range(1, Grid.MaxRows).Any(Function(r)
                                                              Grid.Row = r : Grid.Col = 2
                                                              Return Grid.CellTag = Id
                                                          End Function), [Is].False, "no longer waiting")

        ' The quotation row is deleted before its customer, so no header is left pointing at a
        ' missing customer.
        Rows("delete from ELMEVEX_Quotation_Header where Quotation_Id=" & Id)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & CustomerId)
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
