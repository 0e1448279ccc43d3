' The credit / debit note approval jobs: Approval > Credit Note Approval opens FormCreditNoteApproval, Debit Note
' Approval FormDebitNoteApproval; each lists its notes waiting for approval and approves the ticked ones
' (USP_CreditNoteApproval, USP_DebitNoteApproval).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Runs in a single-threaded apartment, which the Windows Forms screens and the ActiveX spread grid
''' driven by the test need.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class NoteApprovalTest

    ''' <summary>
    ''' Both cases run one job; Kind chooses the header table and columns, the menu item, the form
    ''' type and the wording of the "Please Select the ... Note" message.
    ''' </summary>
    <TestCase("Credit"), TestCase("Debit")>
    Public Sub NoteListedApproved(ByVal Kind As String)
        ClientSession.InMessageLoop(Sub() Job(Kind))
    End Sub

    Private Shared Sub Job(ByVal Kind As String)
        LogIn()
        ' Now.Ticks makes the ledger name unique per run, so the party name checked in column 4
        ' can only belong to this run's ledger.
        Dim Name = Kind & " Note Ledger " & Now.Ticks
        Dim LedgerId = UpdateCustomerMasterTest.NewLedger(Name, "")
        ' A note waiting for approval, as the return screens store it: table, id, number, date, party, approval columns.
        Dim T = If(Kind = "Credit", {"tbl_Item_return_customer_header", "Return_id", "Return_no", "Return_date", "Customer_id", "ApprovedDate", "ApprovedBy"},
                                    {"ELMEVEX_MaterialReturn_Header", "Return_Id", "Mr_No", "Mr_Date", "Supp_Id", "ApproveDate", "Approve_By"})
        ' The new id is the table's largest id plus one (1 on an empty table, through coalesce),
        ' and the returning clause hands it back. The note gets number 99, today's date and amount
        ' 320, and no Approve value is written. T(5) and T(6) are used only by the check after
        ' approval.
        Dim Id = Rows("insert into " & T(0) & " (" & T(1) & "," & T(2) & "," & T(3) & "," & T(4) & ",Company_Id,Branch_Id,Net_Amount)" &
                      " select coalesce(max(" & T(1) & "),0)+1,99,current_date," & LedgerId & "," & gblCompId & "," & gblBranchId & ",320 from " & T(0) & " returning " & T(1))

        Dim Form As Form
        ' The menu click opens the screen as an MDI child; Single throws if no such child, or more
        ' than one, is open.
        If Kind = "Credit" Then
            frmLogin.FMain.MenuItemCreditNoteApproval.PerformClick()
            Form = frmLogin.FMain.MdiChildren.OfType(Of FormCreditNoteApproval).Single()
        Else
            frmLogin.FMain.MenuItemDebitNoteApproval.PerformClick()
            Form = frmLogin.FMain.MdiChildren.OfType(Of FormDebitNoteApproval).Single()
        End If
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        ' Controls.Find searches nested containers too; First throws if no control has that name.
        Dim Grid = CType(Form.Controls.Find("GrdDetails", True).First(), AxFPSpreadADO.AxfpSpread)
        Dim Button As Func(Of String, Button) = Function(n) CType(Form.Controls.Find(n, True).First(), Button)
        ' RowOf walks rows 1 to MaxRows and returns the first row whose column 2 tag equals the
        ' inserted id. FirstOrDefault gives 0 when none matches, which the later "no longer
        ' waiting" check relies on. It moves Grid.Row and Grid.Col, so callers set them again
        ' afterwards.
        Dim RowOf As Func(Of Integer) = Function() Enumerable.Range(1, Grid.MaxRows).FirstOrDefault(Function(r)
                                                                                                  Grid.Row = r : Grid.Col = 2
                                                                                                  Return Grid.CellTag = Id
                                                                                              End Function)

        ' Approve is clicked before any list is shown and with nothing ticked, so the
        ' empty-selection message must be the only message.
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Select the " & Kind & " Note;"), "nothing ticked")
        Answering(Sub() Button("ButtonShowReport").PerformClick())
        Dim Row = RowOf()
        Assert.That(Row, [Is].GreaterThan(0), "listed")
        Grid.Row = Row : Grid.Col = 4
        Assert.That(Grid.Text, [Is].EqualTo(Name), "with its party")
        ' Column 1 holds the tick; setting it to 1 selects only this note for approval.
        Grid.Col = 1 : Grid.Value = 1
        Answering(Sub() Button("ButtonApprove").PerformClick())
        Assert.That(Messages, Does.StartWith("Record Saved;"))
        ' The approval date is formatted YYYYMMDD to match DtToYMD(Today), and Rows joins the
        ' columns with commas, so a note approved today reads "Y,<that date>,<logged-in user id>".
        Assert.That(Rows("select Approve,to_char(" & T(5) & ",'YYYYMMDD')," & T(6) & " from " & T(0) & " where " & T(1) & "=" & Id),
                    [Is].EqualTo("Y," & DtToYMD(Today) & "," & gblUserId))
        Assert.That(RowOf(), [Is].EqualTo(0), "no longer waiting")

        ' The note and the ledger made by the test are removed, so runs do not pile up rows.
        Rows("delete from " & T(0) & " where " & T(1) & "=" & Id)
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & LedgerId)
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
