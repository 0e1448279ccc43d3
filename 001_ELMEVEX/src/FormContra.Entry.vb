' Enters contra vouchers: one cash or bank ledger plus a grid of ledger lines with amounts, posted
' through ContraSave and found again through the contra search. Optype holds the mode and Voc_Id
' the loaded voucher's id. ClearText zeroes both, so a new voucher goes out with id 0, while one
' loaded by Contra_Help keeps its id for Edit, Delete and Print. Totals keeps txtNetAmt equal to
' the sum of the grid's amounts and runs after each change to the lines, before validation and
' after loading. The Cell helper moves the grid's current cell as it reads, so code that then
' needs a cell tag sets Col and Row again.
Namespace ELMEVEX
Partial Public Class FormContra

    ' Contra: money moved from a cash/bank ledger (txtBank, credited with the total) to the ledgers of GrdDtls
    ' (each debited with its amount); ContraSave stores tbl_Contra_Hdr and tbl_Contra_Dtl.
    Private Sub FormContra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With GrdDtls
            ' Caption i goes to column i, so Caps lines up with the column constants; its first
            ' entry, for column 0, is not used.
            .MaxCols = COLAmount
            Dim Caps() As String = {"", "Sel", "Ledger", "Curr. Bal", "Particulars", "Amount"}
            For i As Integer = 1 To COLAmount
                .SetText(i, 0, Caps(i))
            Next
        End With
        Init()
    End Sub

    Private Sub Init()
        ClearText()
        ' ClearText leaves the toolbar and the enabled state alone, so Init sets both for browse
        ' mode.
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    Private Sub ClearText()
        Optype = ""
        ' Zero is the id a new voucher is saved with.
        Voc_Id = 0
        txtVoucherNo.Text = "" : txtVoucherNo.Tag = ""
        txtBank.Text = "" : txtBank.Tag = "" : TxtCurBal.Text = ""
        TextBoxRemarks.Text = "" : TextBoxNumber.Text = ""
        DateTimePickerReceiptDate.Value = Today : DateTimePickerPostingDate.Value = Today : DateTimePickerDate.Value = Today
        ' Cash is the default, which means no cheque or DD number is required.
        RadioButtonCash.Checked = True
        GrdDtls.MaxRows = 0
        ' With no rows the total shows 0.00.
        Totals()
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        GroupBox1.Enabled = Enable
        GrdDtls.Enabled = Enable
        GroupBoxAddDelete.Enabled = Enable
        GroupBoxModeOfPayment.Enabled = Enable
        TextBoxRemarks.Enabled = Enable : TextBoxNumber.Enabled = Enable : DateTimePickerDate.Enabled = Enable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                ' A new voucher starts with one empty line, ready for a ledger.
                GrdDtls.MaxRows = 1
                txtBank.Focus()
            Case "Edit"
                Optype = "Edit"
                ' Edit keeps the loaded lines and Voc_Id, so Save sends them all again under the
                ' same ContraId.
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Optype = "Delete"
                ' Delete skips validation in Save and sends the header alone.
                Save()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Exit"
                Me.Close()
            Case "Print"
                Print()
            Case "Help"
                Contra_Help()
        End Select
    End Sub

    Private Sub FormContra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then Talt = 0 : Exit Sub
        Talt = 1
        ' Positions map to toolbar buttons, with Alt+P at 9 for Print; F1 at 3 and 6 only holds
        ' those places and is skipped by the check below.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormContra_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormContra_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Coming back to the form clears any Alt state left from before.
        Talt = 0
    End Sub

    Private Sub FormContra_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The grid stretches to 8 pixels short of the right edge but never below 100: with a
        ' client width of 800 and a Left of 12 it becomes 780.
        GrdDtls.Width = Math.Max(100, Me.ClientSize.Width - GrdDtls.Left - 8)
    End Sub

    Private Sub ButtonRowAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        GrdDtls.MaxRows += 1
        ' The cursor lands on the new row's Ledger cell, ready for Enter or F2.
        GrdDtls.SetActiveCell(COLLedger, GrdDtls.MaxRows)
    End Sub

    Private Sub ButtonRowDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        ' There is nothing to delete on an empty grid.
        If GrdDtls.MaxRows = 0 Then Exit Sub
        GrdDtls.DeleteRows(GrdDtls.ActiveRow, 1)
        GrdDtls.MaxRows -= 1
        ' Removing a line takes its amount out of the total.
        Totals()
    End Sub

    Private Function Ledger_Help(ByVal Text As String) As clsGblSearch.ELMEVEX_CustomerType
        ' Offers the active ledgers of the logged-in company plus those marked Common.
        Return New clsGblSearch().LedgerHelp(Text, " and tc.Active = 'Y' and (tc.Company_Id = " & Val(gblCompId) & " or tc.Common = 1)")
    End Function

    ' Enter or F2 in the Cash/Bank box or a grid Ledger cell picks the ledger (its id in the Tag / cell tag).
    Private Sub txtBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBank.KeyDown
        If e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.F2 Then Exit Sub
        Dim Ret = Ledger_Help(Trim(txtBank.Text))
        If Ret.Ret = False Then Exit Sub
        ' The balance shown is the one the search returns for that ledger.
        txtBank.Text = Trim(Ret.Customer_Name) : txtBank.Tag = Ret.Customer_Id : TxtCurBal.Text = Ret.Balance
    End Sub

    Private Sub GrdDtls_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdDtls.KeyDownEvent
        ' Only the Ledger column reacts; these keys in other columns are left to the grid.
        If (e.keyCode <> Keys.Enter AndAlso e.keyCode <> Keys.F2) OrElse GrdDtls.ActiveCol <> COLLedger Then Exit Sub
        Dim r As Integer = GrdDtls.ActiveRow
        Dim Ret = Ledger_Help(Cell(COLLedger, r))
        If Ret.Ret = False Then Exit Sub
        ' The ledger id goes into the Ledger cell's tag, where validation and Save read it.
        GrdDtls.Col = COLLedger : GrdDtls.Row = r : GrdDtls.CellTag = Ret.Customer_Id
        GrdDtls.SetText(COLLedger, r, Trim(Ret.Customer_Name))
        GrdDtls.SetText(COLCurrentBal, r, Ret.Balance)
        e.keyCode = 0
    End Sub

    Private Sub GrdDtls_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GrdDtls.EditChange
        ' The total follows typing in Amount cells, keystroke by keystroke.
        If e.col = COLAmount Then Totals()
    End Sub

    Private Function Cell(ByVal Col As Integer, ByVal Row As Integer) As String
        ' Reading a cell moves the grid's current cell to it as a side effect.
        GrdDtls.Col = Col : GrdDtls.Row = Row
        Return Trim(GrdDtls.Text)
    End Function

    Private Sub Totals()
        Dim Total As Double
        For r As Integer = 1 To GrdDtls.MaxRows
            ' Val makes blank or non-numeric cells count as 0: amounts of 100, blank and 250.5
            ' give 350.50.
            Total += Val(Cell(COLAmount, r))
        Next
        txtNetAmt.Text = Format(Total, "0.00")
    End Sub

    Private Function Validate_ToSave() As Boolean
        ' Recomputed first so the total check below uses the current grid.
        Totals()
        Dim Msg As String = ""
        If Val(txtBank.Tag) = 0 Then Msg = "Please Select the Cash/Bank"
        For r As Integer = 1 To GrdDtls.MaxRows
            ' Once a message is set, the remaining rows are skipped, so only the first problem is
            ' reported; lines with no amount are never checked.
            If Msg <> "" OrElse Val(Cell(COLAmount, r)) = 0 Then Continue For
            GrdDtls.Col = COLLedger : GrdDtls.Row = r
            ' With Cash/Bank id 7, a line of 500 whose ledger tag is also 7 gives the "should not
            ' be Same" message; a tag of 0 names the row instead.
            If Val(GrdDtls.CellTag) = 0 Then
                Msg = "Please Select the Ledger in Row " & r
            ElseIf Val(GrdDtls.CellTag) = Val(txtBank.Tag) Then
                Msg = "Cash/Bank and Ledger should not be Same"
            End If
        Next
        ' The total is checked after the lines, and the cheque or DD number only when Cheque or DD
        ' is picked.
        If Msg = "" AndAlso Val(txtNetAmt.Text) <= 0 Then
            Msg = "Please Enter the Amount"
        ElseIf Msg = "" AndAlso Not RadioButtonCash.Checked AndAlso Trim(TextBoxNumber.Text) = "" Then
            Msg = "Please Enter the Cheque/DD No"
        End If
        If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        Return Msg = ""
    End Function

    Private Sub Save()
        ' Delete is sent without validation, using whatever was loaded.
        If Optype <> "Delete" AndAlso Validate_ToSave() = False Then Exit Sub
        Dim Ds As New DataSet("Contra")
        Dim Hdr As DataTable = Ds.Tables.Add("tbl_Contra_Hdr")
        ' Columns are added without a type, so every header value goes as text, and the order of
        ' Rows.Add below must match this list.
        For Each C As String In New String() {"ContraId", "ContraNo", "ContraDate", "PostingDate", "BankId", "CompanyId", "Fiscal_year", "PayMode", "ChequeNo", "ChequeDate", "TotalAmount", "Narration", "Created_By", "OpType"}
            Hdr.Columns.Add(C)
        Next
        ' PayMode is Cheque, DD or Cash from the radio buttons; dates go as yyyy-MM-dd; a Voc_Id
        ' of 0 marks a new voucher.
        Hdr.Rows.Add(Voc_Id, Trim(txtVoucherNo.Text), Format(DateTimePickerReceiptDate.Value, "yyyy-MM-dd"), Format(DateTimePickerPostingDate.Value, "yyyy-MM-dd"), Val(txtBank.Tag),
                     gblCompId, gblFiscalYear, IIf(RadioButtonCheque.Checked, "Cheque", IIf(RadioButtonDD.Checked, "DD", "Cash")), Trim(TextBoxNumber.Text),
                     Format(DateTimePickerDate.Value, "yyyy-MM-dd"), Val(txtNetAmt.Text), Trim(TextBoxRemarks.Text), gblUserId, Optype)
        Dim Dtl As DataTable = Ds.Tables.Add("tbl_Contra_Dtl")
        For Each C As String In New String() {"ContraDtlId", "ContraId", "LedgerId", "Particulars", "Amount", "OpType"}
            Dtl.Columns.Add(C)
        Next
        ' For Delete the upper bound is 0, so no lines are sent.
        For r As Integer = 1 To IIf(Optype = "Delete", 0, GrdDtls.MaxRows)
            ' Lines with a zero or blank amount are dropped, so an empty trailing row never
            ' reaches the service.
            If Val(Cell(COLAmount, r)) = 0 Then Continue For
            GrdDtls.Col = COLLedger : GrdDtls.Row = r
            ' Every line goes with ContraDtlId 0 and OpType New, on Edit as well, so the service
            ' receives the full set of lines each time.
            Dtl.Rows.Add(0, Voc_Id, Val(GrdDtls.CellTag), Cell(COLParticular, r), Val(Cell(COLAmount, r)), "New")
        Next
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().ContraSave(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A delete succeeds on a blank reply and a save on any non-zero number; anything else is
        ' shown as the service's text, and the screen stays as it was.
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

    ' Search: the contra help, by voucher no; the voucher and its lines come back into the screen.
    Private Sub Contra_Help()
        ' The search is limited to vouchers of the logged-in company and starts from the typed
        ' voucher number.
        Dim Ret As clsGblSearch.ELMEVEX_ContraType = New clsGblSearch().ContraHelp(Trim(txtVoucherNo.Text), " and CO.CompanyId = " & Val(gblCompId))
        If Ret.Ret = False Then Exit Sub
        ' ClearText empties the grid and the total before the loaded lines are added.
        ClearText()
        Voc_Id = Ret.ContraId
        txtVoucherNo.Text = Ret.Voucher_No : txtVoucherNo.Tag = Ret.ContraId
        ' The search returns dates as dd/MM/yyyy text, the only form ParseExact accepts here.
        DateTimePickerReceiptDate.Value = DateTime.ParseExact(Ret.Voucher_Date, "dd/MM/yyyy", Nothing)
        DateTimePickerPostingDate.Value = DateTime.ParseExact(Ret.Posting_Date, "dd/MM/yyyy", Nothing)
        txtBank.Text = Ret.Bank : txtBank.Tag = Ret.BankId
        TextBoxRemarks.Text = Ret.Narration
        ' One row per line, in entry order; the header's pay mode, cheque number and cheque date
        ' repeat on each row, and a ledger with no View_Balance row shows 0.00 Dr.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().ExecuteQuery("Select D.LedgerId,C.Customer_Name,D.Particulars,D.Amount,H.PayMode,H.ChequeNo,Convert(varchar(10),H.ChequeDate,103) as ChequeDate,isnull(VB.Balance,'0.00 Dr') as Balance " &
            " from tbl_Contra_Hdr H join tbl_Contra_Dtl D on D.ContraId = H.ContraId join elmevex_customer_mst C on C.Customer_Id = D.LedgerId left outer join View_Balance VB on VB.CustomerId = D.LedgerId where H.ContraId = " & Voc_Id & " order by D.ContraDtlId").OuterXml, "")
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 Then
            For Each Row As DataRow In Ds.Tables(0).Rows
                ' Pay mode is set on every row from the repeated header values, so the last row's
                ' copy is the one that stays.
                RadioButtonCheque.Checked = (Row("PayMode") & "" = "Cheque") : RadioButtonDD.Checked = (Row("PayMode") & "" = "DD")
                RadioButtonCash.Checked = Not (RadioButtonCheque.Checked Or RadioButtonDD.Checked)
                TextBoxNumber.Text = Row("ChequeNo") & ""
                If Row("ChequeDate") & "" <> "" Then DateTimePickerDate.Value = DateTime.ParseExact(Row("ChequeDate"), "dd/MM/yyyy", Nothing)
                ' Each row is appended as a new last line of the grid, which ClearText left empty.
                GrdDtls.MaxRows += 1
                GrdDtls.Col = COLLedger : GrdDtls.Row = GrdDtls.MaxRows : GrdDtls.CellTag = Row("LedgerId")
                GrdDtls.SetText(COLLedger, GrdDtls.MaxRows, Row("Customer_Name") & "") : GrdDtls.SetText(COLCurrentBal, GrdDtls.MaxRows, Row("Balance") & "")
                GrdDtls.SetText(COLParticular, GrdDtls.MaxRows, Row("Particulars") & "")
                ' Amounts are shown with two decimals, so 1500 appears as 1500.00.
                GrdDtls.SetText(COLAmount, GrdDtls.MaxRows, Format(Val(Row("Amount") & ""), "0.00"))
            Next
        End If
        ' The total is rebuilt from the loaded lines, and then the screen goes read-only until
        ' Edit, Delete or Print.
        Totals()
        ToolbarWhenEditOrDelete(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    ' Print: the contra's lines (USP_Contra_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The ContraId comes from the voucher box Tag that Contra_Help sets, and a cleared Tag
        ' goes as 0; the remaining arguments are name/value pairs for the report.
        VoucherPrint(Me, Val(txtVoucherNo.Tag), "@ContraId", "USP_Contra_Detail_RdlcPrint", "Contra_Print",
                     "VoucherNo", txtVoucherNo.Text, "VoucherDate", Format(DateTimePickerReceiptDate.Value, "dd/MM/yyyy"), "CashBank", txtBank.Text, "Amount", txtNetAmt.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
