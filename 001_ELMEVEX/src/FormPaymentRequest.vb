' Builds a payment request for one supplier. The user picks the ledger, adds its purchase bills
' and sets an amount per bill up to the bill's balance. Save then posts the header and lines as
' one XML DataSet. OpType carries the mode between the toolbar, the key handlers and Save: "New"
' and "Edit" allow entry, "Delete" sends only the header, and "" is browse mode, where F2 and
' Search load a saved request instead. TextBoxReqNo.Tag holds the loaded request's id and is empty
' for a new one.
Namespace ELMEVEX
''' <summary>
''' Payment request: asks to pay a supplier (a ledger of ELMEVEX_CUSTOMER_MST) amounts against its purchase bills.
''' Saved through PaymentReqSave into Elmevex_PaymentReq_Header (number given by the server) and
''' Elmevex_PaymentReq_Detail (one row per bill); found again through ELMEVEX_AccountPaymentHelp; approved in
''' FormPaymentApproval.
''' </summary>
Public Class FormPaymentRequest
    ''' <summary>
    ''' OpType is empty after ClearText and after a request is loaded. Save, Request_Help and the
    ''' ledger F2 key all branch on it.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    ''' <summary>Grid columns are 1-based: the ledger id is the CellTag of COLLedger, the bill's PurId that of COLBillNo.</summary>
    Const COLLedger = 1
    Const COLPINo = 2
    Const COLBillNo = 3
    Const COLBillDate = 4
    Const COLBalance = 5
    Const COLAmount = 6

    Private Sub Init()
        ClearText()
        ' ClearText leaves the entry controls disabled. These two are enabled again so a number
        ' and ledger name can be typed to search in browse mode.
        TextBoxReqNo.Enabled = True
        TextBoxLedger.Enabled = True
        TextBoxLedger.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxReqNo.Text = "" : TextBoxReqNo.Tag = ""
        TextBoxLedger.Text = "" : TextBoxLedger.Tag = ""
        TextBoxRemarks.Text = ""
        DateTimePickerReqDate.Value = Today
        GrdDetails.MaxRows = 0
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' The number is never typed during entry: a new request gets it from the server, and on
        ' Edit the loaded number stays fixed.
        TextBoxReqNo.Enabled = False
        TextBoxLedger.Enabled = Enable
        DateTimePickerReqDate.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        ButtonBills.Enabled = Enable
        GrdDetails.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Buttons are told apart by their Tag text, which also lets the Alt shortcuts pass a
        ' button through.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxLedger.Focus()
            Case "Edit"
                ' Edit keeps the header and lines loaded by the last search. Save resends them
                ' with the id held in TextBoxReqNo.Tag.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' After the prompt, Delete goes straight to Save, and Validate_ToSave passes it
                ' without checks.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                Init()
            Case "Print"
                Print()
            Case "Help"
                OpType = "" : Request_Help()
        End Select
    End Sub

    Private Sub FormPaymentRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GrdDetails.MaxCols = COLAmount
        Dim Captions() As String = {"Ledger", "PI No", "Bill No", "Bill Date", "Balance", "Amount"}
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        Init()
    End Sub
    Private Sub FormPaymentRequest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Enter moves to the next control like Tab, except in the grid, where it stays for
            ' editing amounts.
            If e.KeyCode = Keys.Enter AndAlso Not GrdDetails.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' A hidden button cannot be reached through its shortcut.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    ''' <summary>F2 on the ledger: the suppliers that have purchase bills.</summary>
    Private Sub TextBoxLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxLedger.KeyDown
        If e.KeyCode <> Keys.F2 Then Exit Sub
        ' In browse mode F2 searches saved requests instead of picking a supplier.
        If OpType <> "New" And OpType <> "Edit" Then Request_Help() : Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_AccountPayment = New clsGblSearch().ELMEVEX_AccountPaymenCustHelP_New(Trim(TextBoxLedger.Text))
        If Ret.Ret = False Then Exit Sub
        ' Choosing a different supplier drops the listed bills, while picking the same one keeps
        ' them. An empty Tag counts as 0.
        If Val(TextBoxLedger.Tag) <> Ret.Ledger_Id Then GrdDetails.MaxRows = 0
        TextBoxLedger.Tag = Ret.Ledger_Id
        TextBoxLedger.Text = Ret.Customer_Name
    End Sub

    ''' <summary>The ledger's purchase bills, several at once; a bill already listed is not added again.</summary>
    Private Sub ButtonBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBills.Click
        If Val(TextBoxLedger.Tag) = 0 Then
            MsgBox("Please Select the Ledger", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The text is appended as an extra condition on the purchase bill search, which limits it
        ' to the selected supplier's bills.
        Dim Ret As clsGblSearch.ELMEVEX_AccountPaymentMulti = New clsGblSearch().ELMEVEX_AccountPaymentHelp_NewMulti("", " and PH.Supplier_Id = " & Val(TextBoxLedger.Tag))
        If Ret.Ret = False Then Exit Sub
        For i As Integer = 0 To Ret.BillNo.Length - 1
            ' A bill whose PurId already tags a row is skipped, so picking the same bills twice
            ' adds no duplicate lines.
            If FindBill(Ret.BillNo(i)) > 0 Then Continue For
            ' The requested amount starts as the full balance, and the user may lower it.
            AddRow(Ret.Ledger_Id(i), Ret.Customer_Name(i), Ret.PINo(i), Ret.BillNo(i), Ret.PurNo(i), Ret.PurDate(i), Ret.Balance(i), Ret.Balance(i))
        Next
    End Sub
    ''' <summary>
    ''' Returns the 1-based row whose bill cell tag equals BillNo, or 0 when none does. The scan
    ''' moves the grid's current Row and Col.
    ''' </summary>
    Private Function FindBill(ByVal BillNo As Long) As Integer
        For r As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = r : GrdDetails.Col = COLBillNo
            If Val(GrdDetails.CellTag) = BillNo Then Return r
        Next
        Return 0
    End Function
    Private Sub AddRow(ByVal LedgerId As Long, ByVal Ledger As String, ByVal PINo As String, ByVal BillNo As Long, ByVal PurNo As String, ByVal PurDate As String, ByVal Balance As Double, ByVal Amount As Double)
        GrdDetails.MaxRows += 1
        GrdDetails.Row = GrdDetails.MaxRows
        ' Every cell but the amount is locked, so COLAmount is the only editable column.
        GrdDetails.Col = COLLedger : GrdDetails.Text = Ledger : GrdDetails.CellTag = LedgerId : GrdDetails.Lock = True
        GrdDetails.Col = COLPINo : GrdDetails.Text = PINo : GrdDetails.Lock = True
        GrdDetails.Col = COLBillNo : GrdDetails.Text = PurNo : GrdDetails.CellTag = BillNo : GrdDetails.Lock = True
        GrdDetails.Col = COLBillDate : GrdDetails.Text = PurDate : GrdDetails.Lock = True
        ' Balance and amount are shown in Gen_Roundoff_Format, so readers strip commas before Val.
        GrdDetails.Col = COLBalance : GrdDetails.Text = Format(Balance, Gen_Roundoff_Format) : GrdDetails.Lock = True
        GrdDetails.Col = COLAmount : GrdDetails.Text = Format(Amount, Gen_Roundoff_Format)
    End Sub

    Private Function Validate_ToSave() As Boolean
        ' Each Exit Function below returns False, the Boolean default, and stops the save at the
        ' first failed check.
        If OpType = "Delete" Then Return True
        If Val(TextBoxLedger.Tag) = 0 Then
            MsgBox("Please Select the Ledger", MsgBoxStyle.Information, Me.Text)
            TextBoxLedger.Focus()
            Exit Function
        End If
        If GrdDetails.MaxRows = 0 Then
            MsgBox("Please Select the Bills", MsgBoxStyle.Information, Me.Text)
            ButtonBills.Focus()
            Exit Function
        End If
        For r As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = r : GrdDetails.Col = COLBalance
            ' Val stops at a comma, so commas are removed first: "1,250.00" becomes 1250, not 1.
            Dim Balance As Double = Val(Replace(GrdDetails.Text, ",", ""))
            GrdDetails.Col = COLAmount
            Dim Amount As Double = Val(Replace(GrdDetails.Text, ",", ""))
            ' With a balance of 1000, amounts from 1 to 1000 pass. 0 or a negative amount fails
            ' here, and 1200 fails the next check.
            If Amount <= 0 Then
                MsgBox("Please Enter the Amount", MsgBoxStyle.Information, Me.Text)
                GrdDetails.SetActiveCell(COLAmount, r)
                Exit Function
            End If
            If Amount > Balance Then
                MsgBox("Amount should not exceed the Balance", MsgBoxStyle.Information, Me.Text)
                GrdDetails.SetActiveCell(COLAmount, r)
                Exit Function
            End If
        Next
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("Elmevex_PaymentReq_Header")
        Dim dt As New DataTable("Elmevex_PaymentReq_Header")
        For Each C As String In New String() {"PaymentReq_Id", "PaymentReq_NO", "PaymentReq_Date", "Company_Id", "Branch_Id", "Remarks", "Created_By", "OpType"}
            dt.Columns.Add(C)
        Next
        ' A new request goes out with id and number 0: the server gives both.
        dt.Rows.Add(Val(TextBoxReqNo.Tag), Val(TextBoxReqNo.Text), DtToYMD(DateTimePickerReqDate.Value), Val(gblCompId), Val(gblBranchId), Trim(TextBoxRemarks.Text), Val(gblUserId), OpType)
        ds.Tables.Add(dt)
        If OpType <> "Delete" Then
            Dim dtl As New DataTable("Elmevex_PaymentReq_Detail")
            For Each C As String In New String() {"PaymentReq_Detail_Id", "PaymentReq_Id", "Ledger_Id", "BillNo", "Req_Amount", "OpType"}
                dtl.Columns.Add(C)
            Next
            ' The lines are all sent again on an edit (PaymentReqSave drops the old ones).
            For r As Integer = 1 To GrdDetails.MaxRows
                GrdDetails.Row = r
                GrdDetails.Col = COLLedger : Dim LedgerId As Long = Val(GrdDetails.CellTag)
                GrdDetails.Col = COLBillNo : Dim BillNo As Long = Val(GrdDetails.CellTag)
                GrdDetails.Col = COLAmount
                ' Each line goes with detail id 0 and OpType "New", carrying the request's id (0
                ' when new) and the two ids read from the cell tags.
                dtl.Rows.Add(0, Val(TextBoxReqNo.Tag), LedgerId, BillNo, Val(Replace(GrdDetails.Text, ",", "")), "New")
            Next
            ds.Tables.Add(dtl)
        End If

        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            StrRes = New WovenServ.WovenService().PaymentReqSave(GetXMLDoc(ds))
            ' An empty reply counts as success. Any reply whose leading number is 0, such as an
            ' error text, is then shown as the failure message.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        If Val(StrRes) = 0 Then
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        ElseIf OpType = "Delete" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            ' After a save or delete the form returns to an empty browse mode.
            Init()
        Else
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        End If
    End Function

    ''' <summary>Search: the requested bills (of the request whose number is typed, if one is), by ledger name.</summary>
    Private Sub Request_Help()
        ' During entry a search would replace the lines being typed, so it is ignored then.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Try
            ' The ledger text narrows the help list, and so does the request number when one is
            ' typed. The picked row's PaymentReq_NO then drives the full load below.
            Dim Ret As clsGblSearch.ELMEVEX_AccountPayment = New clsGblSearch().ELMEVEX_AccountPaymentHelp(Trim(TextBoxLedger.Text), IIf(Val(TextBoxReqNo.Text) <> 0, " and PaymentReq_NO = " & Val(TextBoxReqNo.Text), ""))
            If Ret.Ret = False Then Exit Sub
            ' Balance is the bill's net amount times its exchange rate, less the billed and
            ' debit-noted amounts, rounded to two places. For example, net 1000 at rate 1 with 300
            ' billed and 100 in debit notes gives 600. Lines come back in their saved order.
            Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select PRH.PaymentReq_Id,PRH.PaymentReq_NO,PRH.PaymentReq_Date,PRH.Remarks,PRD.Ledger_Id,CM.Customer_Name,PH.PurInvNo,PRD.BillNo,PH.PurNo," &
                "convert(varchar(10),PH.PurDate,103) as PurDate,convert(numeric(18,2),(PH.Net_Amount * PH.EXCHANGE_RATE - (PH.Update_Bill_Amount+PH.Update_Debit_Note_Amount))) as Balance,PRD.Req_Amount" &
                " from Elmevex_PaymentReq_Header as PRH inner join Elmevex_PaymentReq_Detail as PRD on PRD.PaymentReq_Id=PRH.PaymentReq_Id inner join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id=PRD.Ledger_Id" &
                " inner join Elmevex_PurchaseBill_Hdr as PH on PH.PurId=PRD.BillNo where PRH.PaymentReq_NO=@PaymentReq_NO and PRH.Company_Id=@Company_Id and PRH.Branch_Id=@Branch_Id order by PRD.PaymentReq_Detail_Id", {
                New WovenServ.SqlParameter With {.ParameterName = "@PaymentReq_NO", .DbType = WovenServ.DbType.Int64, .Value = Ret.PaymentReq_NO},
                New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
                New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblBranchId)}})
            If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then Exit Sub
            GrdDetails.MaxRows = 0
            ' The header fields and the ledger come from the first line only.
            With Ds.Tables(0).Rows(0)
                TextBoxReqNo.Tag = Val(.Item("PaymentReq_Id").ToString)
                TextBoxReqNo.Text = Val(.Item("PaymentReq_NO").ToString)
                DateTimePickerReqDate.Value = CDate(.Item("PaymentReq_Date"))
                TextBoxRemarks.Text = Trim(.Item("Remarks").ToString)
                TextBoxLedger.Tag = Val(.Item("Ledger_Id").ToString)
                TextBoxLedger.Text = Trim(.Item("Customer_Name").ToString)
            End With
            For Each R As DataRow In Ds.Tables(0).Rows
                ' Req_Amount fills the amount column, while Balance is the bill's outstanding
                ' value at the time of loading.
                AddRow(Val(R("Ledger_Id").ToString), Trim(R("Customer_Name").ToString), Trim(R("PurInvNo").ToString), Val(R("BillNo").ToString), Trim(R("PurNo").ToString),
                       Trim(R("PurDate").ToString), Val(R("Balance").ToString), Val(R("Req_Amount").ToString))
            Next
            ' The loaded request stays read-only until Edit or Delete is chosen.
            ToolbarWhenEditOrDelete(tbrGeneral)
            Enable_Disable_Controls(False)
            OpType = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormPaymentRequest_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ' Print: the request's bill lines (USP_PaymentReq_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The request's id goes as @PaymentReq_Id. The number, the date as dd/MM/yyyy and the
        ' remarks go as the VoucherNo, VoucherDate and Narration parameters.
        VoucherPrint(Me, Val(TextBoxReqNo.Tag), "@PaymentReq_Id", "USP_PaymentReq_Detail_RdlcPrint", "PaymentReq_Print",
                     "VoucherNo", TextBoxReqNo.Text, "VoucherDate", Format(DateTimePickerReqDate.Value, "dd/MM/yyyy"), "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
