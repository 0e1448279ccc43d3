' Lets the user mark a bank's uncleared vouchers with the date the bank cleared them. The bank is
' picked through the help, which keeps its id in TextBoxBank.Tag. GetVouchers lists both voucher
' kinds in locked grid rows and keeps each voucher id in the type cell's CellTag. UpdateBankDates
' checks the dates typed in the last column, sorts the rows into receipt and payment tables keyed
' by that id, and sends both in one DataSet. On success it calls GetVouchers again, so the dated
' rows drop out.
Namespace ELMEVEX
''' <summary>
''' Bank reconciliation: the receipts (deposited in the bank, ELMEVEX_PAYMENT_RECEIPT_HEADER.Deposit_Bank_Id) and payments
''' (paid from it, ELMEVEX_Bill_Payment_Header.BankId) of a bank ledger within the dates that the bank has not yet
''' cleared, with their cheques; the bank (clearing) date entered on a row is stored as its Bank_Date through
''' BankReconcliationUpdate, and the row leaves the list.
''' </summary>
Public Class FormBankRecons
    Inherits System.Windows.Forms.Form

    ''' <summary>Grid columns are 1-based; the voucher id is the CellTag of COLType.</summary>
    Const COLType = 1
    Const COLNo = 2
    Const COLDate = 3
    Const COLParty = 4
    Const COLChequeNo = 5
    Const COLChequeDate = 6
    Const COLDebit = 7
    Const COLCredit = 8
    ''' <summary>
    ''' GetVouchers locks columns 1 to 8 only, so Bank Date is the one column the user can type in.
    ''' </summary>
    Const COLBankDate = 9

    Private Sub FormBankRecons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GrdDetails.MaxCols = COLBankDate
        ' Captions run in column order from 1, so Debit shows as Deposit and Credit as Withdrawal.
        Dim Captions() As String = {"Type", "Voucher No", "Date", "Party", "Cheque No", "Cheque Date", "Deposit", "Withdrawal", "Bank Date"}
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        ' Going back Day - 1 days gives the 1st: on the 17th the start date moves back 16 days.
        DateTimePickerFromDate.Value = Today.AddDays(1 - Today.Day)
        DateTimePickerToDate.Value = Today
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>Enter or F2 on the bank: the ledger help.</summary>
    Private Sub TextBoxBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBank.KeyDown
        If e.KeyCode <> Keys.F2 AndAlso e.KeyCode <> Keys.Enter Then Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxBank.Text))
        If Ret.Ret = False Then Exit Sub
        ' Picking a bank clears the grid, so dates typed against another bank's vouchers cannot be
        ' sent.
        TextBoxBank.Tag = Ret.Customer_Id
        TextBoxBank.Text = Trim(Ret.Customer_Name)
        GrdDetails.MaxRows = 0
    End Sub

    ''' <summary>The bank's receipts and payments of this company within the dates not yet cleared, by date.</summary>
    Private Sub GetVouchers()
        If Val(TextBoxBank.Tag) = 0 Then
            MsgBox("Please Select the Bank", MsgBoxStyle.Information, Me.Text)
            TextBoxBank.Focus()
            Exit Sub
        End If
        ' Only a To date before the From date is refused; equal dates are allowed.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' Receipts match on the deposit bank and show their amount as Debit; payments match on
        ' BankId and show it as Credit. Both must have no Bank_Date. A receipt's party is the
        ' largest customer name among its detail lines; a payment whose supplier is not found gets
        ' an empty party. Rows sort by date, then type, then number.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select * from (select 'Receipt' as VType,H.Payment_Receipt_Id as VId,H.Payment_Receipt_No as VNo,H.Payment_Receipt_Date as VDate," &
            "(select max(C.Customer_Name) from ELMEVEX_Payment_Receipt_Detail D inner join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=D.LedgerId where D.Payment_Receipt_Id=H.Payment_Receipt_Id) as Party," &
            "H.Mode_Of_Payment_No as ChequeNo,convert(varchar(10),H.Mode_Of_Payment_Date,103) as ChequeDate,H.Payment_Receipt_Amount as Debit,0 as Credit" &
            " from ELMEVEX_PAYMENT_RECEIPT_HEADER H where H.Deposit_Bank_Id=@BankId and H.Company_Id=@Company_Id and H.Bank_Date is null and H.Payment_Receipt_Date>=@FromDate and H.Payment_Receipt_Date<@ToDate" &
            " union all select 'Payment',H.Bill_Payment_Id,H.Bill_Payment_No,H.Bill_Payment_Date,C.Customer_Name,H.Mode_Of_Payment_No,convert(varchar(10),H.Mode_Of_Payment_Date,103),0,H.Bill_Payment_Amount" &
            " from ELMEVEX_Bill_Payment_Header H left outer join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where H.BankId=@BankId and H.Company_Id=@Company_Id and H.Bank_Date is null" &
            " and H.Bill_Payment_Date>=@FromDate and H.Bill_Payment_Date<@ToDate) as V order by VDate,VType,VNo", {
            New WovenServ.SqlParameter With {.ParameterName = "@BankId", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxBank.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' The grid is emptied before the check, so an empty result leaves no stale rows.
        GrdDetails.MaxRows = 0
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                GrdDetails.Row = i + 1
                ' The voucher id is kept in CellTag; UpdateBankDates reads it back as the row's
                ' key.
                GrdDetails.Col = COLType : GrdDetails.Text = .Item("VType").ToString : GrdDetails.CellTag = Val(.Item("VId").ToString) : GrdDetails.Lock = True
                GrdDetails.Col = COLNo : GrdDetails.Text = .Item("VNo").ToString : GrdDetails.Lock = True
                ' The date is written as dd/MM/yyyy because UpdateBankDates parses the cell with
                ' exactly that pattern.
                GrdDetails.Col = COLDate : GrdDetails.Text = Format(CDate(.Item("VDate")), "dd/MM/yyyy") : GrdDetails.Lock = True
                GrdDetails.Col = COLParty : GrdDetails.Text = .Item("Party").ToString : GrdDetails.Lock = True
                GrdDetails.Col = COLChequeNo : GrdDetails.Text = .Item("ChequeNo").ToString : GrdDetails.Lock = True
                GrdDetails.Col = COLChequeDate : GrdDetails.Text = .Item("ChequeDate").ToString : GrdDetails.Lock = True
                GrdDetails.Col = COLDebit : GrdDetails.Text = Format(Val(.Item("Debit").ToString), Gen_Roundoff_Format) : GrdDetails.Lock = True
                GrdDetails.Col = COLCredit : GrdDetails.Text = Format(Val(.Item("Credit").ToString), Gen_Roundoff_Format) : GrdDetails.Lock = True
            End With
        Next
    End Sub

    ''' <summary>Stores the bank dates entered (dd/MM/yyyy, not before the voucher's date) and lists the rest again.</summary>
    Private Sub UpdateBankDates()
        Dim ds As New DataSet("BankReconciliation")
        Dim Receipts As New DataTable("ELMEVEX_PAYMENT_RECEIPT_HEADER"), Payments As New DataTable("ELMEVEX_Bill_Payment_Header")
        For Each C As String In New String() {"Payment_Receipt_Id", "Bank_Date", "OpType"} : Receipts.Columns.Add(C) : Next
        For Each C As String In New String() {"Bill_Payment_Id", "Bank_Date", "OpType"} : Payments.Columns.Add(C) : Next
        For r As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = r : GrdDetails.Col = COLBankDate
            ' Rows with no bank date are skipped and stay in the list.
            If Trim(GrdDetails.Text) = "" Then Continue For
            Dim BankDate, VoucherDate As Date
            ' Only exact dd/MM/yyyy in the invariant culture is accepted, so a day written without
            ' its leading zero fails. The first bad row stops the whole update with nothing sent
            ' and puts the cursor on that cell.
            If Not Date.TryParseExact(Trim(GrdDetails.Text), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, BankDate) Then
                MsgBox("Please Enter a Valid Bank Date", MsgBoxStyle.Information, Me.Text)
                GrdDetails.SetActiveCell(COLBankDate, r)
                Exit Sub
            End If
            ' The voucher date is read back with the same pattern GetVouchers used to write it.
            GrdDetails.Col = COLDate : VoucherDate = Date.ParseExact(GrdDetails.Text, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            ' A bank date on the voucher's own day is allowed.
            If BankDate < VoucherDate Then
                MsgBox("Bank Date should not be less than the Voucher Date", MsgBoxStyle.Information, Me.Text)
                GrdDetails.SetActiveCell(COLBankDate, r)
                Exit Sub
            End If
            GrdDetails.Col = COLType
            ' Only the text "Receipt" routes a row to the receipt table; every other row goes to
            ' payments. Both are sent as edits keyed by the CellTag id.
            If GrdDetails.Text = "Receipt" Then Receipts.Rows.Add(Val(GrdDetails.CellTag), DtToYMD(BankDate), "Edit") Else Payments.Rows.Add(Val(GrdDetails.CellTag), DtToYMD(BankDate), "Edit")
        Next
        ' Nothing is sent when no row has a bank date.
        If Receipts.Rows.Count + Payments.Rows.Count = 0 Then
            MsgBox("Please Enter the Bank Date", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Both tables go even when one of them has no rows.
        ds.Tables.Add(Receipts) : ds.Tables.Add(Payments)
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().BankReconcliationUpdate(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A reply that reads as zero, text included, is shown as an error and the grid keeps the
        ' typed dates.
        If Val(StrRes) = 0 Then
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Rows just dated now have a Bank_Date, so the fresh query leaves them out.
        GetVouchers()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        GetVouchers()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        UpdateBankDates()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
