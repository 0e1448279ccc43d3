' Records a payment from a cash/bank ledger to a supplier, set against the supplier's open
' purchase bills. Picking the supplier ledger loads its bills into GridDetails; the user types Pay
' Now per bill, and Save sends a header table and a detail table as one XML DataSet to the web
' service. Optype holds the screen mode ("", "New" or "Edit"), set by the toolbar and sent with
' the header. Totals rewrites each row's balance and the footer boxes after a load, after each Pay
' Now edit and before validation, so Validate_ToSave and Save always read current balances. Search
' reloads a saved voucher through the payment help and its detail procedure, and leaves it locked
' until Edit.
Namespace ELMEVEX
Partial Public Class FormPayment_Acc

    ' Money paid from a cash/bank ledger (TextBoxBank) to a supplier ledger (txtLedger), set against the supplier's
    ' open purchase bills listed in GridDetails (Pay Now per bill); BillPaymentSave stores and posts it.
    Private Sub FormPayment_Acc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cmbpaymentmode.Items.Clear()
        Cmbpaymentmode.Items.AddRange(New Object() {"Cash", "Cheque", "NEFT/RTGS", "Card"})
        With GridDetails
            ' Caps is indexed by column number, so its slot 0 is unused and its order has to match
            ' the numbering of the column constants; row 0 is the header row.
            .MaxCols = COLBalanceAmount
            Dim Caps() As String = {"", "Sel", "Ledger", "Type", "Amt Type", "Bill No", "Bill Date", "Particular", "Bill Amount", "Paid Amount", "Pay Now", "Balance"}
            For i As Integer = 1 To COLBalanceAmount
                .SetText(i, 0, Caps(i))
            Next
        End With
        ' Load fills the payment mode list before Init runs, so ClearText's SelectedIndex 0 exists
        ' and is "Cash".
        Init()
    End Sub

    Private Sub Init()
        ClearText()
        ToolbarWhenLoad(tbrGeneral)
        Enable_Disable_Controls(False)
    End Sub

    Private Sub ClearText()
        Optype = ""
        txtPaymentNo.Text = "" : txtPaymentNo.Tag = ""
        txtLedger.Text = "" : txtLedger.Tag = ""
        TextBoxBank.Text = "" : TextBoxBank.Tag = ""
        TextBoxRemarks.Text = "" : txtChequeNo.Text = "" : txtChequeBank.Text = ""
        DateTimePickerVoucherDate.Value = Today : DTPChequeNo.Value = Today
        Cmbpaymentmode.SelectedIndex = 0
        CheckBoxPdc.Checked = False
        ' MaxRows 0 drops every bill row, and Totals then writes 0.00 into all four footer boxes.
        GridDetails.MaxRows = 0
        Totals()
    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        GroupBox1.Enabled = Enable
        GridDetails.Enabled = Enable
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' The case is chosen by the button's Tag, so the keyboard handler below reaches the same
        ' code by passing a toolbar button.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Optype = "New"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBank.Focus()
            Case "Edit"
                ' Edit keeps the loaded voucher and its rows as they are and only unlocks them;
                ' the id stays in txtPaymentNo.Tag for the save.
                Optype = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' The voucher id comes from the number box's Tag, set by Payment_Help. An empty
                ' reply means the voucher was deleted; any other text is the service's message,
                ' and the screen is left as it is.
                Dim StrRes As String = New WovenServ.WovenService().BillPaymentDelete(Val(txtPaymentNo.Tag))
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
                Payment_Help()
        End Select
    End Sub

    Private Sub FormPayment_Acc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Escape closes the form before the Alt check; any key without Alt only clears Talt.
        If e.Alt = False Then Talt = 0 : Exit Sub
        Talt = 1
        ' Each array position is a toolbar button index: 0 New, 1 Edit, 2 Delete, 4 Save, 5
        ' Cancel, 7 Exit, 8 Search, 9 Print. Positions 3 and 6 hold F1 only as placeholders for
        ' buttons with no Alt key, so they are skipped. A hidden button is skipped too, so a
        ' shortcut can't do what the toolbar doesn't offer in the current mode.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H, Keys.P}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    Private Sub FormPayment_Acc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub FormPayment_Acc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Talt = 0
    End Sub

    Private Sub FormPayment_Acc_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        BorderForWindowState(Me)
    End Sub

    ' Enter or F2 in a ledger box picks the ledger from the ledger help; the supplier's open bills then fill the grid.
    Private Sub Ledger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBank.KeyDown, txtLedger.KeyDown
        If e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.F2 Then Exit Sub
        ' Box is whichever of the two boxes raised the event; its Tag gets the ledger id that
        ' Validate_ToSave and Save read.
        Dim Box As TextBox = sender
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(Box.Text))
        If Ret.Ret = False Then Exit Sub
        Box.Text = Trim(Ret.Customer_Name) : Box.Tag = Ret.Customer_Id
        ' Only the supplier box reloads the bills, which drops any Pay Now already typed; picking
        ' the bank ledger leaves the grid as it is.
        If Box Is txtLedger Then LoadBills()
    End Sub

    ' The supplier's purchase bills with a balance still open, one grid row each.
    Private Sub LoadBills()
        Dim Param As New WovenServ.SqlParameter With {.ParameterName = "@Supplier_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(txtLedger.Tag)}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_BillPayment_PendingBills", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        ' The grid is emptied before the result is checked, so an empty or missing result leaves
        ' no bills of an earlier supplier.
        GridDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Totals() : Exit Sub
        For Each Row As DataRow In Ds.Tables(0).Rows
            ' Every pending bill comes in with Pay Now 0, so its balance starts as amount less
            ' already paid.
            AddRow(Row("PO_Receipt_Id"), Row("PO_Receipt_No"), Row("PO_Receipt_Date"), Row("Amount"), Row("Already_Paid_Amount"), 0)
        Next
        Totals()
    End Sub

    Private Sub AddRow(ByVal BillId As Object, ByVal BillNo As Object, ByVal BillDate As Object, ByVal BillAmt As Object, ByVal Paid As Object, ByVal PayNow As Object)
        With GridDetails
            .MaxRows += 1
            ' The bill's id rides as the CellTag of the Bill No cell; Save reads it back as
            ' PO_Receipt_Id.
            .Row = .MaxRows : .Col = COLBillRef : .CellTag = BillId
            .SetText(COLType, .Row, "Dr") : .SetText(COLLedger, .Row, txtLedger.Text) : .SetText(COLAmtType, .Row, "Against Bill")
            .SetText(COLBillRef, .Row, BillNo) : .SetText(COLReceiptDate, .Row, BillDate)
            .SetText(COLReceiptAmount, .Row, Format(Val(BillAmt), "0.00")) : .SetText(COLPaidAmount, .Row, Format(Val(Paid), "0.00"))
            .SetText(COLPayNow, .Row, Format(Val(PayNow), "0.00"))
            ' For a bill of 1000.00 with 400.00 paid and nothing paid now, the balance shows
            ' 600.00.
            .SetText(COLBalanceAmount, .Row, Format(Val(BillAmt) - Val(Paid) - Val(PayNow), "0.00"))
        End With
    End Sub

    Private Function Cell(ByVal Col As Integer, ByVal Row As Integer) As String
        ' Cell moves the grid's active cell as a side effect, so a caller that set Row and Col
        ' itself has to set them again after calling it.
        GridDetails.Col = Col : GridDetails.Row = Row
        Return GridDetails.Text
    End Function

    Private Sub GridDetails_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridDetails.EditChange
        ' Only an edit in the Pay Now column recalculates; other columns are left alone.
        If e.col = COLPayNow Then Totals()
    End Sub

    ' Footer totals; each row's balance is its bill amount less what was paid before and what is paid now.
    Private Sub Totals()
        Dim Bill, Paid, PayNow As Double
        For r As Integer = 1 To GridDetails.MaxRows
            ' The balance is rebuilt from the cells on every pass: bill 1000.00, paid 400.00, Pay
            ' Now 250.00 gives 350.00.
            GridDetails.SetText(COLBalanceAmount, r, Format(Val(Cell(COLReceiptAmount, r)) - Val(Cell(COLPaidAmount, r)) - Val(Cell(COLPayNow, r)), "0.00"))
            Bill += Val(Cell(COLReceiptAmount, r)) : Paid += Val(Cell(COLPaidAmount, r)) : PayNow += Val(Cell(COLPayNow, r))
        Next
        TextBoxBillAmount.Text = Format(Bill, "0.00") : TextBoxAlreadyPaidAmount.Text = Format(Paid, "0.00")
        ' txtNetAmt is the sum of Pay Now, which Save sends as the payment amount.
        txtNetAmt.Text = Format(PayNow, "0.00") : TextBoxBalanceAmount.Text = Format(Bill - Paid - PayNow, "0.00")
    End Sub

    Private Function Validate_ToSave() As Boolean
        ' Totals runs first, so txtNetAmt and each row's balance reflect the last edit before they
        ' are checked.
        Totals()
        Dim Msg As String = ""
        If Val(TextBoxBank.Tag) = 0 Then
            Msg = "Please Select the Cash/Bank Ledger"
        ElseIf Val(txtLedger.Tag) = 0 Then
            Msg = "Please Select the Ledger"
        ElseIf Val(txtNetAmt.Text) <= 0 Then
            Msg = "Please Enter the Pay Now Amount"
        ElseIf Cmbpaymentmode.Text = "Cheque" AndAlso Trim(txtChequeNo.Text) = "" Then
            Msg = "Please Enter the Cheque No"
        End If
        ' Only the first message is kept, so the first overpaid bill is the one reported; a
        ' balance below 0 means Pay Now exceeds what is open, as 1000 − 400 − 700 = −100.
        For r As Integer = 1 To GridDetails.MaxRows
            If Msg = "" AndAlso Val(Cell(COLBalanceAmount, r)) < 0 Then Msg = "Pay Now Amount Exceeds the Balance of Bill No " & Cell(COLBillRef, r)
        Next
        If Msg <> "" Then MsgBox(Msg, MsgBoxStyle.Information, Me.Text)
        Return Msg = ""
    End Function

    Private Sub Save()
        If Validate_ToSave() = False Then Exit Sub
        Dim Ds As New DataSet("BillPayment")
        Dim Hdr As DataTable = Ds.Tables.Add("ELMEVEX_Bill_Payment_Header")
        For Each C As String In New String() {"Bill_Payment_Id", "Bill_Payment_No", "Bill_Payment_Date", "Supplier_Id", "Company_Id", "Branch_Id", "Fiscal_Year", "Mode_Of_Payment", "Bill_Payment_Amount", "Mode_Of_Payment_No", "Mode_Of_Payment_Date", "Bank_Name", "BankId", "Remarks", "AgainstBill", "PaymentReq_Id", "PDC", "PdcDate", "Paymode", "Updated_In_Tally", "Created_By", "OpType"}
            Hdr.Columns.Add(C)
        Next
        ' Values follow the column list above in order; AgainstBill is 1, PaymentReq_Id 0,
        ' Updated_In_Tally "N", and OpType carries the screen mode.
        Hdr.Rows.Add(Val(txtPaymentNo.Tag), Val(txtPaymentNo.Text), Format(DateTimePickerVoucherDate.Value, "yyyy-MM-dd"), Val(txtLedger.Tag), gblCompId, gblBranchId, gblFiscalYear,
                     Cmbpaymentmode.Text, Val(txtNetAmt.Text), Trim(txtChequeNo.Text), Format(DTPChequeNo.Value, "yyyy-MM-dd"), Trim(txtChequeBank.Text),
                     Val(TextBoxBank.Tag), Trim(TextBoxRemarks.Text), 1, 0, IIf(CheckBoxPdc.Checked, "Y", "N"), Format(DateTimePickerPdcDate.Value, "yyyy-MM-dd"),
                     Cmbpaymentmode.Text, "N", gblUserId, Optype)
        Dim Dtl As DataTable = Ds.Tables.Add("ELMEVEX_Bill_Payment_Detail")
        For Each C As String In New String() {"Bill_Payment_Id", "PO_Receipt_Id", "PO_Receipt_No", "BillType", "PO_Receipt_Date", "Amount", "Already_Paid_Amount", "Pay_Now", "Balance_Amount", "OpType"}
            Dtl.Columns.Add(C)
        Next
        For r As Integer = 1 To GridDetails.MaxRows
            ' Bills with no Pay Now are not sent, so the detail table holds only the bills this
            ' payment touches.
            If Val(Cell(COLPayNow, r)) = 0 Then Continue For
            ' Cell has just moved the active cell, so Row and Col are set on the Bill No cell
            ' again to read the bill id from its CellTag.
            GridDetails.Col = COLBillRef : GridDetails.Row = r
            Dtl.Rows.Add(Val(txtPaymentNo.Tag), Val(GridDetails.CellTag), Cell(COLBillRef, r), "Against Bill", Cell(COLReceiptDate, r),
                         Val(Cell(COLReceiptAmount, r)), Val(Cell(COLPaidAmount, r)), Val(Cell(COLPayNow, r)), Val(Cell(COLBalanceAmount, r)), "New")
        Next
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().BillPaymentSave(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A numeric, non-zero reply means the voucher was stored; any other reply is shown as the
        ' service's error and the entry stays on screen.
        If Val(StrRes) <> 0 Then
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ' Search: the payment help, by voucher no; the voucher and its bill rows come back into the screen.
    Private Sub Payment_Help()
        Dim Ret As clsGblSearch.ELMEVEX_BillPaymentType = New clsGblSearch().ELMEVEX_BillPaymentHelp(Trim(txtPaymentNo.Text))
        If Ret.Ret = False Then Exit Sub
        ClearText()
        txtPaymentNo.Tag = Ret.Bill_Payment_Id : txtPaymentNo.Text = Ret.Bill_Payment_No
        ' The help returns the date as dd/MM/yyyy text, so the exact format is needed for parsing.
        DateTimePickerVoucherDate.Value = DateTime.ParseExact(Ret.Bill_Payment_Date, "dd/MM/yyyy", Nothing)
        Cmbpaymentmode.Text = Ret.Mode_Of_Payment : txtChequeNo.Text = Ret.Mode_Of_Payment_No : txtChequeBank.Text = Ret.Bank_Name
        TextBoxRemarks.Text = Ret.Remarks : CheckBoxPdc.Checked = (Ret.PDC = "Y")
        TextBoxBank.Tag = Ret.BankId
        txtLedger.Text = Ret.Supplier_Name : txtLedger.Tag = Ret.Supplier_Id
        Dim Param As New WovenServ.SqlParameter With {.ParameterName = "@Bill_Payment_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Ret.Bill_Payment_Id)}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_BillPayment_Detail", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 Then
            For Each Row As DataRow In Ds.Tables(0).Rows
                ' The bank ledger's name comes with each detail row; the box keeps the value of
                ' the last row.
                TextBoxBank.Text = Row("Bank_Ledger") & ""
                ' The saved Pay Now goes back into each row, so the balance shown is the bill's
                ' balance after this payment.
                AddRow(Row("PO_Receipt_Id"), Row("PO_Receipt_No"), Row("PO_Receipt_Date"), Row("Amount"), Row("Already_Paid_Amount"), Row("Pay_Now"))
            Next
        End If
        Totals()
        ToolbarWhenEditOrDelete(tbrGeneral)
        ' A loaded voucher is shown locked; Edit unlocks it.
        Enable_Disable_Controls(False)
    End Sub

    ' Print: the voucher's bill rows (USP_Payment_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The voucher id is bound as @Bill_Payment_Id; the arguments after the layout name are
        ' name/value pairs.
        VoucherPrint(Me, Val(txtPaymentNo.Tag), "@Bill_Payment_Id", "USP_Payment_Detail_RdlcPrint", "Payment_Print",
                     "VoucherNo", txtPaymentNo.Text, "VoucherDate", Format(DateTimePickerVoucherDate.Value, "dd/MM/yyyy"), "Ledger", txtLedger.Text, "CashBank", TextBoxBank.Text, "Amount", txtNetAmt.Text, "ChequeNo", txtChequeNo.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
