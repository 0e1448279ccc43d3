' Enters, finds, prints and deletes journal vouchers held as a grid of ledger lines. The toolbar
' and the Alt shortcuts set one Optype state ("New", "Edit", "Delete" or empty). Save reads that
' state to decide between validating and sending the lines, or sending only the header to delete.
' Totals rebuilds the footer from the grid after each amount edit, row delete and load, and
' Validate_ToSave checks balance against those footer texts. Journal_Help reloads a stored voucher
' with its lines and locks the controls until Edit; JVId and the voucher box Tag carry its id to
' Save and Print.
Namespace ELMEVEX
Partial Public Class FormJournal

    ' Journal voucher: ledger lines in GridDetails (ledger, Dr/Cr, particulars, debit or credit amount) that must
    ' balance; JournalSave stores tbl_Journal_Hdr and tbl_Journal_Dtl, and the books read the lines as postings.
    Private Sub FormJournal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With GridDetails
            .MaxCols = COLBalanceAmount
            ' Caps is indexed by column number, with index 0 unused, so it needs an entry for
            ' every column up to COLBalanceAmount or the loop runs past its end.
            Dim Caps() As String = {"", "Sel", "Ref Type", "Accounts", "Curr. Bal", "Dr/Cr", "Particulars", "Debit", "Credit", "", "", ""}
            For i As Integer = 1 To COLBalanceAmount
                .SetText(i, 0, Caps(i))
            Next
            ' Columns from COLActCredit to the last one get width 0, so they stay in the grid but
            ' are not seen.
            For i As Integer = COLActCredit To COLBalanceAmount
                .set_ColWidth(i, 0)
            Next
        End With
        ' Init leaves the screen idle: cleared, the toolbar in its load state and the entry
        ' controls disabled.
        Init()
    End Sub

    Private Sub Init()
        ClearText()
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    Private Sub ClearText()
        Optype = ""
        ' JVId 0 marks an unsaved voucher; Save sends it as JournalId on the header and on every
        ' detail row.
        JVId = 0
        txtVoucherNo.Text = "" : txtVoucherNo.Tag = ""
        TextBoxRemarks.Text = ""
        ' The branch shown is always the logged-in branch's, and Save sends gblBranchId as well.
        TextBoxBranch.Text = gblBranchDet.Branch_Name
        DateTimePickerVoucherDate.Value = Today : DTPPostingDt.Value = Today
        ' MaxRows 0 empties the grid, so Totals then writes 0.00 into both footer boxes.
        GridDetails.MaxRows = 0
        Totals()
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        GroupBox1.Enabled = Enable
        GridDetails.Enabled = Enable
        GroupBoxAddDelete.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                ' A new voucher starts with two empty lines; the ledger help defaults row 1 to Dr
                ' and any later row to Cr.
                GridDetails.MaxRows = 2
                GridDetails.SetActiveCell(COLAccounts, 1)
            Case "Edit"
                ' Edit keeps what Journal_Help loaded, including JVId, and only unlocks the
                ' controls; nothing is reloaded.
                Optype = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Optype is set to Delete before Save, so Save skips validation and sends the
                ' header with no lines.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Optype = "Delete"
                Save()
            Case "Save"
                Save()
            Case "Mode"
                ' Cancel discards the entry only after confirmation and returns to the idle
                ' screen.
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
            Case "Print"
                Print()
            Case "Help"
                Journal_Help()
        End Select
    End Sub

    Private Sub FormJournal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Talt is 0 for plain keys, which end here, and 1 while Alt is held.
        If e.Alt = False Then Talt = 0 : Exit Sub
        Talt = 1
        ' A key's position in this array is the toolbar button index it presses, e.g. Alt+S gives
        ' 4 and Alt+P gives 9. F1 fills positions 3 and 6 so the others line up; IndexOf finds it
        ' at 3, which is excluded, so F1 presses nothing. Hidden buttons are not pressed, so the
        ' shortcuts follow the toolbar state.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormJournal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormJournal_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The grid fills the client width less its left offset and a 4-pixel margin, never
        ' narrower than 100; e.g. client width 800 with the grid at left 12 gives 784.
        GridDetails.Width = Math.Max(100, Me.ClientSize.Width - GridDetails.Left - 4)
    End Sub

    Private Sub ButtonRowAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        GridDetails.MaxRows += 1
        GridDetails.SetActiveCell(COLAccounts, GridDetails.MaxRows)
    End Sub

    Private Sub ButtonRowDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        If GridDetails.MaxRows = 0 Then Exit Sub
        ' Removes the active row, lowers the row count by one and recomputes the footer without
        ' that row's amounts.
        GridDetails.DeleteRows(GridDetails.ActiveRow, 1)
        GridDetails.MaxRows -= 1
        Totals()
    End Sub

    ' Enter or F2 in the Accounts cell picks the ledger from the ledger help (its id kept in the cell's tag).
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        ' Only Enter or F2 in the Accounts column opens the ledger help; any other key or column
        ' is left to the grid.
        If (e.keyCode <> Keys.Enter AndAlso e.keyCode <> Keys.F2) OrElse GridDetails.ActiveCol <> COLAccounts Then Exit Sub
        Dim r As Integer = GridDetails.ActiveRow
        ' The text already in the cell is the search text, and the filter limits the help to
        ' active ledgers of this company or ledgers marked common.
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Cell(COLAccounts, r), " and tc.Active = 'Y' and (tc.Company_Id = " & Val(gblCompId) & " or tc.Common = 1)")
        ' If the help closes without a choice, the row is left as it was.
        If Ret.Ret = False Then Exit Sub
        With GridDetails
            ' The ledger id goes into the Accounts cell's CellTag, which Validate_ToSave and Save
            ' read back; the name is only for display.
            .Col = COLAccounts : .Row = r : .CellTag = Ret.Customer_Id
            .SetText(COLAccounts, r, Trim(Ret.Customer_Name))
            .SetText(COLCurrBal, r, Ret.Balance)
            ' Dr/Cr is defaulted only when empty. A debit or credit amount set later overrides it
            ' in Totals.
            If Cell(COLType, r) = "" Then .SetText(COLType, r, IIf(r = 1, "Dr", "Cr"))
        End With
        e.keyCode = 0
    End Sub

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Only edits in the Debit or Credit columns change the totals.
        If e.col = COLDebit OrElse e.col = COLCredit Then Totals()
    End Sub

    Private Function Cell(ByVal Col As Integer, ByVal Row As Integer) As String
        ' Cell moves the grid's current Col and Row to the cell it reads, so any code that reads
        ' CellTag or Text after calling it must set Col and Row again.
        GridDetails.Col = Col : GridDetails.Row = Row
        Return Trim(GridDetails.Text)
    End Function

    ' A line's Dr/Cr follows the side its amount is on; the footer shows both totals.
    Private Sub Totals()
        Dim Dr, Cr As Double
        ' A nonzero debit sets Dr and a nonzero credit then sets Cr, so a row with both amounts
        ' ends as Cr; a row with neither keeps the Dr/Cr it had.
        For r As Integer = 1 To GridDetails.MaxRows
            If Val(Cell(COLDebit, r)) <> 0 Then GridDetails.SetText(COLType, r, "Dr")
            If Val(Cell(COLCredit, r)) <> 0 Then GridDetails.SetText(COLType, r, "Cr")
            Dr += Val(Cell(COLDebit, r)) : Cr += Val(Cell(COLCredit, r))
        Next
        ' Validate_ToSave and Save read these two-decimal texts, not the raw sums; e.g. debits of
        ' 100.004 and credits of 100.001 both show 100.00.
        txtDebitAmt.Text = Format(Dr, "0.00") : txtCreditAmt.Text = Format(Cr, "0.00")
    End Sub

    Private Function Validate_ToSave() As Boolean
        ' Totals runs first so the footer boxes that the balance check reads match the grid.
        Totals()
        Dim Msg As String = "", Lines As Integer
        For r As Integer = 1 To GridDetails.MaxRows
            ' A row counts only if it has an amount; rows with neither amount are ignored here and
            ' skipped by Save.
            Dim Amt As Boolean = Val(Cell(COLDebit, r)) <> 0 OrElse Val(Cell(COLCredit, r)) <> 0
            GridDetails.Col = COLAccounts : GridDetails.Row = r
            ' Msg keeps only the first problem, but the loop still runs to the end so Lines counts
            ' every row with an amount. A CellTag of 0 means no ledger was picked through the
            ' help.
            If Msg = "" AndAlso Amt AndAlso Val(GridDetails.CellTag) = 0 Then Msg = "Please Select the Ledger in Row " & r
            If Msg = "" AndAlso Val(Cell(COLDebit, r)) <> 0 AndAlso Val(Cell(COLCredit, r)) <> 0 Then Msg = "Enter Either Debit or Credit Amount in Row " & r
            If Amt Then Lines += 1
        Next
        ' At least two lines with amounts are needed. Then, e.g., debit 500 and credit 500 passes,
        ' while debit 500 and credit 450 fails on the difference of 50.00.
        If Msg = "" AndAlso Lines < 2 Then
            Msg = "Please Enter atleast One Debit and One Credit Ledger"
        ElseIf Msg = "" AndAlso Math.Round(Val(txtDebitAmt.Text) - Val(txtCreditAmt.Text), 2) <> 0 Then
            Msg = "Debit and Credit Amounts are not Equal"
        End If
        If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        Return Msg = ""
    End Function

    Private Sub Save()
        ' Deletion needs no valid lines, so validation runs only when Optype is not Delete.
        If Optype <> "Delete" AndAlso Validate_ToSave() = False Then Exit Sub
        Dim Ds As New DataSet("Journal")
        Dim Hdr As DataTable = Ds.Tables.Add("tbl_Journal_Hdr")
        ' Columns added by name alone are String columns, so every value is stored as text.
        For Each C As String In New String() {"JournalId", "JournalNo", "JournalDate", "PostingDate", "Fiscal_year", "CompanyId", "BranchId", "TotalDebit", "TotalCredit", "Narration", "Updated_In_Tally", "Created_By", "OpType"}
            Hdr.Columns.Add(C)
        Next
        ' Dates go out as yyyy-MM-dd. The totals are taken from the footer boxes, so they are the
        ' two-decimal values that were checked.
        Hdr.Rows.Add(JVId, Trim(txtVoucherNo.Text), Format(DateTimePickerVoucherDate.Value, "yyyy-MM-dd"), Format(DTPPostingDt.Value, "yyyy-MM-dd"), gblFiscalYear, gblCompId, gblBranchId,
                     Val(txtDebitAmt.Text), Val(txtCreditAmt.Text), Trim(TextBoxRemarks.Text), "N", gblUserId, Optype)
        Dim Dtl As DataTable = Ds.Tables.Add("tbl_Journal_Dtl")
        For Each C As String In New String() {"JvDtlId", "JournalId", "Sl_No", "RefType", "LedgerId", "AmtType", "Particulars", "DebitAmount", "CreditAmount", "OpType"}
            Dtl.Columns.Add(C)
        Next
        ' For Delete the detail table stays empty; only the header with JournalId and OpType goes
        ' out.
        If Optype <> "Delete" Then
            For r As Integer = 1 To GridDetails.MaxRows
                ' Rows without an amount are skipped, and Sl_No counts only the rows added; e.g.
                ' amounts in rows 1 and 3 only give Sl_No 1 and 2.
                If Val(Cell(COLDebit, r)) = 0 AndAlso Val(Cell(COLCredit, r)) = 0 Then Continue For
                GridDetails.Col = COLAccounts : GridDetails.Row = r
                Dim LedgerId As Long = Val(GridDetails.CellTag)
                ' Every line goes out with detail id 0, OpType New and JVId as its journal id; an
                ' empty Ref Type is sent as New Ref.
                Dtl.Rows.Add(0, JVId, Dtl.Rows.Count + 1, IIf(Cell(colRefType, r) = "", "New Ref", Cell(colRefType, r)), LedgerId, Cell(COLType, r),
                             Cell(COLparticulars, r), Val(Cell(COLDebit, r)), Val(Cell(COLCredit, r)), "New")
            Next
        End If
        Dim StrRes As String
        Try
            ' An exception from the call is shown, and the entry stays open with its data.
            StrRes = New WovenServ.WovenService().JournalSave(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' The reply is read by operation. An empty reply means a delete worked, and a nonzero
        ' number means a save worked. Any other reply is shown as an error and the screen keeps
        ' its data.
        If Optype = "Delete" AndAlso Trim(StrRes) = "" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf Optype <> "Delete" AndAlso Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ' Search: the journal help, by voucher no; the voucher and its lines come back into the screen.
    Private Sub Journal_Help()
        ' The typed voucher no is the search text, limited to this company's journals.
        Dim Ret As clsGblSearch.ELMEVEX_JournalType = New clsGblSearch().JournalHelp(Trim(txtVoucherNo.Text), " and CO.CompanyId = " & Val(gblCompId))
        If Ret.Ret = False Then Exit Sub
        ' ClearText runs only after a choice is made, so a cancelled search leaves the screen
        ' untouched; it also empties the grid before the lines are added.
        ClearText()
        JVId = Ret.JournalId
        txtVoucherNo.Text = Ret.Voucher_No : txtVoucherNo.Tag = Ret.JournalId
        ' The help returns dates as dd/MM/yyyy text; any other format makes ParseExact throw.
        DateTimePickerVoucherDate.Value = DateTime.ParseExact(Ret.Voucher_Date, "dd/MM/yyyy", Nothing)
        DTPPostingDt.Value = DateTime.ParseExact(Ret.Posting_Date, "dd/MM/yyyy", Nothing)
        TextBoxRemarks.Text = Ret.Narration
        ' Lines come back in Sl_No order with the ledger name and current balance; a ledger
        ' without a View_Balance row shows 0.00 Dr.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select D.LedgerId,C.Customer_Name,D.RefType,D.AmtType,D.Particulars,D.DebitAmount,D.CreditAmount,isnull(VB.Balance,'0.00 Dr') as Balance " &
            " from tbl_Journal_Dtl D join elmevex_customer_mst C on C.Customer_Id = D.LedgerId left outer join View_Balance VB on VB.CustomerId = D.LedgerId where D.JournalId = " & JVId & " order by D.Sl_No").OuterXml, "")
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 Then
            For Each Row As DataRow In Ds.Tables(0).Rows
                With GridDetails
                    .MaxRows += 1
                    ' The ledger id is put back into the Accounts CellTag, as the ledger help
                    ' does, so an Edit followed by Save keeps each line's ledger.
                    .Col = COLAccounts : .Row = .MaxRows : .CellTag = Row("LedgerId")
                    .SetText(COLAccounts, .Row, Row("Customer_Name") & "") : .SetText(colRefType, .Row, Row("RefType") & "")
                    .SetText(COLCurrBal, .Row, Row("Balance") & "") : .SetText(COLType, .Row, Row("AmtType") & "")
                    .SetText(COLparticulars, .Row, Row("Particulars") & "")
                    ' A zero amount is left blank, so Totals does not set the row's Dr/Cr from it.
                    If Val(Row("DebitAmount") & "") <> 0 Then .SetText(COLDebit, .Row, Format(Val(Row("DebitAmount") & ""), "0.00"))
                    If Val(Row("CreditAmount") & "") <> 0 Then .SetText(COLCredit, .Row, Format(Val(Row("CreditAmount") & ""), "0.00"))
                End With
            Next
        End If
        Totals()
        ' A loaded voucher is offered for Edit or Delete, with its controls locked until Edit.
        ToolbarWhenEditOrDelete(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    ' Print: the journal's lines (USP_Journal_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The voucher box Tag holds the journal id only after a search; after ClearText it is
        ' empty and Val gives 0. The debit total is printed as the amount.
        VoucherPrint(Me, Val(txtVoucherNo.Tag), "@JournalId", "USP_Journal_Detail_RdlcPrint", "Journal_Print",
                     "VoucherNo", txtVoucherNo.Text, "VoucherDate", Format(DateTimePickerVoucherDate.Value, "dd/MM/yyyy"), "Amount", txtDebitAmt.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
