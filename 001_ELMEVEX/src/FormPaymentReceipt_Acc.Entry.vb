' Records one receipt voucher and splits its amount across bill rows, with create, edit, delete,
' search and print driven from the toolbar. The Spread grid is the working store: LoadBills or
' Receipt_Help fill it through AddRow, the user types Pay Now amounts, and Totals recomputes each
' row's balance and the footer after every edit. Save checks those figures and sends a header
' table plus one detail row per bill paid now, as XML. Receipt_Help brings a saved voucher back
' with its bill rows and ledgers. The mode lives in Optype, which the toolbar sets and ClearText
' clears.
Namespace ELMEVEX
Partial Public Class FormPaymentReceipt_Acc

    ' Money received into a cash/bank ledger (TextBoxBank) from a customer ledger (txtLedger), set against the
    ' customer's open sales bills listed in GridDetails (Pay Now per bill); PaymentReceiptSave stores and posts it.
    Private Sub FormPaymentReceipt_Acc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is cleared first so the choices are not added twice. ClearText selects index 0,
        ' which is Cash.
        Cmbpaymentmode.Items.Clear()
        Cmbpaymentmode.Items.AddRange(New Object() {"Cash", "Cheque", "NEFT/RTGS", "Card"})
        txtLedger.Visible = True
        With GridDetails
            .MaxCols = COLBalanceAmount
            ' Caps(0) is a blank placeholder, so Caps(i) lines up with 1-based column i.
            Dim Caps() As String = {"", "Sel", "Type", "Ledger", "Amt Type", "Bill No", "Bill Date", "Particular", "Paid Amount", "Bill Amount", "Pay Now", "Balance"}
            For i As Integer = 1 To COLBalanceAmount
                .SetText(i, 0, Caps(i))
            Next
        End With
        Init()
    End Sub

    Private Sub Init()
        ClearText()
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    Private Sub ClearText()
        Optype = ""
        txtReceiptNo.Text = "" : txtReceiptNo.Tag = ""
        txtLedger.Text = "" : txtLedger.Tag = ""
        TextBoxBank.Text = "" : TextBoxBank.Tag = ""
        TextBoxRemarks.Text = "" : txtChequeNo.Text = "" : txtChequeBank.Text = ""
        DateTimePickerReceiptDate.Value = Today : DTPChequeNo.Value = Today
        Cmbpaymentmode.SelectedIndex = 0
        CheckBoxPdc.Checked = False
        ' With no rows left, the Totals call below sets every footer box to 0.00.
        GridDetails.MaxRows = 0
        Totals()
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' The entry group, the grid and the Load All button are locked or unlocked together.
        GroupBox1.Enabled = Enable
        GridDetails.Enabled = Enable
        ButtonLoadAll.Enabled = Enable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBank.Focus()
            Case "Edit"
                Optype = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' Delete does not go through Save: the service deletes by receipt id. Here a blank
                ' answer means success and any text is shown, which is the reverse of Save's
                ' numeric check.
                Dim StrRes As String = New WovenServ.WovenService().PaymentReceiptDelete(Val(txtReceiptNo.Tag))
                If Trim(StrRes) = "" Then
                    MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                    Init()
                Else
                    MsgBox(StrRes, MsgBoxStyle.Information, Me.Text)
                End If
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
                Receipt_Help()
        End Select
    End Sub

    Private Sub FormPaymentReceipt_Acc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Without Alt nothing more happens; Enter is not turned into Tab on this form.
        If e.Alt = False Then Talt = 0 : Exit Sub
        Talt = 1
        ' The table has ten entries, so Alt+P reaches button 9, Print. Alt+F1 matches index 3
        ' first and is skipped.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormPaymentReceipt_Acc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormPaymentReceipt_Acc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Talt = 0
    End Sub

    Private Sub FormPaymentReceipt_Acc_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    ' Enter or F2 in a ledger box picks the ledger from the ledger help; the customer's open bills then fill the grid.
    Private Sub Ledger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBank.KeyDown, txtLedger.KeyDown
        If e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.F2 Then Exit Sub
        ' Both ledger boxes share this handler, and sender tells which box receives the picked
        ' ledger.
        Dim Box As TextBox = sender
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(Box.Text))
        If Ret.Ret = False Then Exit Sub
        Box.Text = Trim(Ret.Customer_Name) : Box.Tag = Ret.Customer_Id
        ' Only the customer ledger reloads the bills; picking the bank ledger leaves the grid as
        ' it is.
        If Box Is txtLedger Then LoadBills()
    End Sub

    Private Sub ButtonLoadAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoadAll.Click
        LoadBills()
    End Sub

    ' The customer's sales bills with a balance still open, one grid row each.
    Private Sub LoadBills()
        ' An empty customer Tag sends id 0.
        Dim Param As New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(txtLedger.Tag)}
        ' The procedure's result is read as XML and turned back into a DataSet.
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_PaymentReceipt_PendingBills", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        GridDetails.MaxRows = 0
        ' The grid is emptied first, and an empty result still refreshes the totals.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Totals() : Exit Sub
        For Each Row As DataRow In Ds.Tables(0).Rows
            ' Pay Now starts at 0, so a new row's balance is the bill amount less what was already
            ' paid: bill 5000 with 2000 paid gives 3000.
            AddRow(Row("Sales_Bill_Id"), Row("Sales_Bill_No"), Row("Sales_Bill_Date"), Row("Bill_Amount"), Row("Already_Paid_Amount"), 0)
        Next
        Totals()
    End Sub

    Private Sub AddRow(ByVal BillId As Object, ByVal BillNo As Object, ByVal BillDate As Object, ByVal BillAmt As Object, ByVal Paid As Object, ByVal PayNow As Object)
        With GridDetails
            .MaxRows += 1
            ' The bill id is kept in the bill-number cell's CellTag, and Save reads it back from
            ' there. The ledger column shows whatever txtLedger holds at that moment.
            .Row = .MaxRows : .Col = COLBillNo : .CellTag = BillId
            .SetText(COLType, .Row, "Cr") : .SetText(COLLedger, .Row, txtLedger.Text) : .SetText(COLAmtType, .Row, "Against Bill")
            .SetText(COLBillNo, .Row, BillNo) : .SetText(COLBillDate, .Row, BillDate)
            .SetText(COLBillAmount, .Row, Format(Val(BillAmt), "0.00")) : .SetText(COLPaidAmount, .Row, Format(Val(Paid), "0.00"))
            .SetText(COLPayNow, .Row, Format(Val(PayNow), "0.00"))
            .SetText(COLBalanceAmount, .Row, Format(Val(BillAmt) - Val(Paid) - Val(PayNow), "0.00"))
        End With
    End Sub

    ''' <summary>
    ''' Moves the grid's current cell as a side effect, so anything that reads the current cell
    ''' afterwards sees this column and row.
    ''' </summary>
    Private Function Cell(ByVal Col As Integer, ByVal Row As Integer) As String
        GridDetails.Col = Col : GridDetails.Row = Row
        Return GridDetails.Text
    End Function

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Totals run on each keystroke that changes a Pay Now cell.
        If e.col = COLPayNow Then Totals()
    End Sub

    ' Footer totals; each row's balance is its bill amount less what was paid before and what is paid now.
    Private Sub Totals()
        ' Example: two rows with bills of 5000 and 3000, already paid 2000 and 0, and paying 1000
        ' and 3000 now give balances of 2000 and 0, and footers of 8000, 2000, 4000 and 2000.
        Dim Bill, Paid, PayNow As Double
        For r As Integer = 1 To GridDetails.MaxRows
            ' The balance cell is rewritten before its row is added to the sums.
            GridDetails.SetText(COLBalanceAmount, r, Format(Val(Cell(COLBillAmount, r)) - Val(Cell(COLPaidAmount, r)) - Val(Cell(COLPayNow, r)), "0.00"))
            Bill += Val(Cell(COLBillAmount, r)) : Paid += Val(Cell(COLPaidAmount, r)) : PayNow += Val(Cell(COLPayNow, r))
        Next
        TextBoxBillAmount.Text = Format(Bill, "0.00") : TextBoxAlreadyPaidAmount.Text = Format(Paid, "0.00")
        TextBoxPayNow.Text = Format(PayNow, "0.00") : TextBoxBalanceAmount.Text = Format(Bill - Paid - PayNow, "0.00")
    End Sub

    Private Function Validate_ToSave() As Boolean
        ' Totals run first so the balances checked match the Pay Now amounts now in the grid.
        Totals()
        Dim Msg As String = ""
        ' The header checks run in order, and only the first failure is reported.
        If Val(TextBoxBank.Tag) = 0 Then
            Msg = "Please Select the Cash/Bank Ledger"
        ElseIf Val(txtLedger.Tag) = 0 Then
            Msg = "Please Select the Ledger"
        ElseIf Val(TextBoxPayNow.Text) <= 0 Then
            Msg = "Please Enter the Pay Now Amount"
        ElseIf Cmbpaymentmode.Text = "Cheque" AndAlso Trim(txtChequeNo.Text) = "" Then
            Msg = "Please Enter the Cheque No"
        End If
        ' A row is checked only while no message is set, so the first overpaid bill is the one
        ' named. Bill 5000, paid 2000, paying 3500 gives -500 and stops the save.
        For r As Integer = 1 To GridDetails.MaxRows
            If Msg = "" AndAlso Val(Cell(COLBalanceAmount, r)) < 0 Then Msg = "Pay Now Amount Exceeds the Balance of Bill No " & Cell(COLBillNo, r)
        Next
        If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        Return Msg = ""
    End Function

    Private Sub Save()
        If Validate_ToSave() = False Then Exit Sub
        Dim Ds As New DataSet("PaymentReceipt")
        Dim Hdr As DataTable = Ds.Tables.Add("ELMEVEX_PAYMENT_RECEIPT_HEADER")
        ' The columns are untyped and filled by position, so the values in Rows.Add must stay in
        ' this order.
        For Each C As String In New String() {"Payment_Receipt_Id", "Payment_Receipt_No", "Prefix", "Payment_Receipt_Date", "Company_Id", "Branch_Id", "Fiscal_Year", "Mode_Of_Payment", "Payment_Receipt_Amount", "Mode_Of_Payment_No", "Mode_Of_Payment_Date", "Bank_Name", "Deposit_Bank_Id", "Remarks", "Type", "AgainstBill", "Pdc", "PdcDate", "Paymode", "Updated_In_Tally", "Created_By", "OpType"}
            Hdr.Columns.Add(C)
        Next
        ' The receipt amount is the footer Pay Now total. Dates go as yyyy-MM-dd text, the payment
        ' mode fills both Mode_Of_Payment and Paymode, and Pdc is Y or N.
        Hdr.Rows.Add(Val(txtReceiptNo.Tag), Val(txtReceiptNo.Text), "", Format(DateTimePickerReceiptDate.Value, "yyyy-MM-dd"), gblCompId, gblBranchId, gblFiscalYear,
                     Cmbpaymentmode.Text, Val(TextBoxPayNow.Text), Trim(txtChequeNo.Text), Format(DTPChequeNo.Value, "yyyy-MM-dd"), Trim(txtChequeBank.Text),
                     Val(TextBoxBank.Tag), Trim(TextBoxRemarks.Text), "R", 1, IIf(CheckBoxPdc.Checked, "Y", "N"), Format(DateTimePickerPdcDate.Value, "yyyy-MM-dd"),
                     Cmbpaymentmode.Text, "N", gblUserId, Optype)
        Dim Dtl As DataTable = Ds.Tables.Add("ELMEVEX_Payment_Receipt_Detail")
        For Each C As String In New String() {"Payment_Receipt_Id", "LedgerId", "BillType", "Sales_Bill_Id", "Sales_Bill_No", "Sales_Bill_Date", "Bill_Amount", "Already_Paid_Amount", "Pay_Now", "Bill_Amount_Paid", "Balance_Amount", "OpType"}
            Dtl.Columns.Add(C)
        Next
        For r As Integer = 1 To GridDetails.MaxRows
            ' Only bills with an amount paid now become detail rows.
            If Val(Cell(COLPayNow, r)) = 0 Then Continue For
            ' The current cell must be the bill-number cell when CellTag is read.
            GridDetails.Col = COLBillNo : GridDetails.Row = r
            ' Arguments are evaluated left to right, so CellTag is read before the later Cell
            ' calls move the current cell. Pay Now fills both Pay_Now and Bill_Amount_Paid, and
            ' every detail row is sent as New whatever the header's Optype is.
            Dtl.Rows.Add(Val(txtReceiptNo.Tag), Val(txtLedger.Tag), "Against Bill", Val(GridDetails.CellTag), Val(Cell(COLBillNo, r)), Cell(COLBillDate, r),
                         Val(Cell(COLBillAmount, r)), Val(Cell(COLPaidAmount, r)), Val(Cell(COLPayNow, r)), Val(Cell(COLPayNow, r)), Val(Cell(COLBalanceAmount, r)), "New")
        Next
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().PaymentReceiptSave(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A numeric answer other than 0 is success; text that Val reads as 0 is shown as the
        ' error.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ' Search: the receipt help, by voucher no; the voucher and its bill rows come back into the screen.
    Private Sub Receipt_Help()
        Dim Ret As clsGblSearch.ELMEVEX_PaymentReceiptType = New clsGblSearch().ELMEVEX_PaymentReceiptHelp(Trim(txtReceiptNo.Text))
        ' A Ret of 0 leaves the screen as it is.
        If Ret.Ret = 0 Then Exit Sub
        ' The screen is cleared before filling so no earlier bill rows remain.
        ClearText()
        txtReceiptNo.Tag = Ret.Payment_Receipt_Id : txtReceiptNo.Text = Ret.Payment_Receipt_No
        ' With Nothing as the provider, the current culture is used; the date must come as
        ' dd/MM/yyyy text.
        DateTimePickerReceiptDate.Value = DateTime.ParseExact(Ret.Payment_Receipt_Date, "dd/MM/yyyy", Nothing)
        Cmbpaymentmode.Text = Ret.Mode_Of_Payment : txtChequeNo.Text = Ret.Mode_Of_Payment_No : txtChequeBank.Text = Ret.Bank_Name
        TextBoxRemarks.Text = Ret.Remarks : CheckBoxPdc.Checked = (Ret.Pdc = "Y")
        TextBoxBank.Tag = Ret.Deposit_Bank_Id
        txtLedger.Text = Ret.Customer_Name
        ' The bill rows are fetched by receipt id.
        Dim Param As New WovenServ.SqlParameter With {.ParameterName = "@Payment_Receipt_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Ret.Payment_Receipt_Id)}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_PaymentReceipt_Detail", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 Then
            For Each Row As DataRow In Ds.Tables(0).Rows
                ' The customer ledger id and the bank ledger name come from the detail rows, and
                ' each row overwrites them. With no rows, they stay blank from ClearText.
                txtLedger.Tag = Row("LedgerId") : TextBoxBank.Text = Row("Bank_Ledger") & ""
                AddRow(Row("Sales_Bill_Id"), Row("Sales_Bill_No"), Row("Sales_Bill_Date"), Row("Bill_Amount"), Row("Already_Paid_Amount"), Row("Pay_Now"))
            Next
        End If
        ' The footer totals are rebuilt from the reloaded rows.
        Totals()
        ToolbarWhenEditOrDelete(tbrGeneral)
        ' A loaded voucher stays locked until Edit is pressed.
        Enable_Disable_Controls(False)
    End Sub

    ' Print: the voucher's bill rows (USP_PaymentReceipt_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The Amount parameter is the footer Pay Now total.
        VoucherPrint(Me, Val(txtReceiptNo.Tag), "@Payment_Receipt_Id", "USP_PaymentReceipt_Detail_RdlcPrint", "PaymentReceipt_Print",
                     "VoucherNo", txtReceiptNo.Text, "VoucherDate", Format(DateTimePickerReceiptDate.Value, "dd/MM/yyyy"), "Ledger", txtLedger.Text, "CashBank", TextBoxBank.Text, "Amount", TextBoxPayNow.Text, "ChequeNo", txtChequeNo.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
