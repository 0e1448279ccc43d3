' Lists the company's post-dated cheques, receipts and payments together, for a range of due
' dates, and saves any status the user retypes. PDCReport_Load builds the grid header and sets the
' default range to the first of this month through the same day next month. GetCheques fills one
' grid row per cheque. Each row carries two hidden values: the voucher id in the Type cell's
' CellTag and the loaded status in the Status cell's CellTag. UpdateStatus reads both, so it only
' works on rows GetCheques has filled. After a successful save it calls GetCheques again, which
' resets those tags to the saved statuses.
Namespace ELMEVEX
''' <summary>
''' PDC status: the post-dated cheques of this company's receipts (ELMEVEX_PAYMENT_RECEIPT_HEADER, Pdc = 'Y') and payments
''' (ELMEVEX_Bill_Payment_Header, PDC = 'Y') due within the dates, with their status (PDC_Status: Pending, Cleared or
''' Bounced); a status changed on a row is stored through PDCUpdate. Opened from its menu item (Tag R) and as the login
''' alert (Tag PDCReport, which lists the cheques at once).
''' </summary>
Public Class PDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>Grid columns are 1-based; the voucher id is the CellTag of COLType.</summary>
    Const COLType = 1
    ''' <summary>
    ''' The captions array in PDCReport_Load is read at index constant minus one, so renumbering
    ''' these constants means reordering that array too.
    ''' </summary>
    Const COLNo = 2
    Const COLDate = 3
    Const COLParty = 4
    Const COLChequeNo = 5
    Const COLPdcDate = 6
    Const COLAmount = 7
    ''' <summary>
    ''' COLStatus is the last column, so it also sets MaxCols. It is the only column GetCheques
    ''' leaves unlocked, which makes it the one cell per row the user can edit.
    ''' </summary>
    Const COLStatus = 8

    Private Sub PDCReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Eight columns, one per constant from COLType (1) to COLStatus (8).
        GrdDetails.MaxCols = COLStatus
        Dim Captions() As String = {"Type", "Voucher No", "Date", "Party", "Cheque No", "Cheque Date", "Amount", "Status"}
        ' Row 0 is the header row. Caption i goes to column i but comes from Captions(i - 1)
        ' because the array is zero-based, e.g. column 1 gets "Type".
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        ' Subtracting (day - 1) days gives the first of the month: on the 17th, AddDays(1 - 17) =
        ' AddDays(-16) lands on the 1st.
        DateTimePickerFromDate.Value = Today.AddDays(1 - Today.Day)
        ' One month ahead on the same day; AddMonths clamps to the month's end, so 31 January
        ' gives the last day of February.
        DateTimePickerToDate.Value = Today.AddMonths(1)
        ' The grid starts empty until GetCheques fills it.
        GrdDetails.MaxRows = 0
        ' Only the login alert (Tag "PDCReport") lists cheques at once; from the menu the user
        ' must press Show.
        If Me.Tag = "PDCReport" Then GetCheques()
    End Sub

    ''' <summary>The post-dated cheques due (PdcDate) within the dates, by due date.</summary>
    Private Sub GetCheques()
        ' Only the dates are compared, so equal From and To dates pass and select a single day.
        If DateTimePickerToDate.Value.Date < DateTimePickerFromDate.Value.Date Then
            MsgBox("From date should be less than to Todate", MsgBoxStyle.OkOnly, Me.Text)
            DateTimePickerToDate.Focus()
            Exit Sub
        End If
        ' Receipts get their party as the largest customer name among the receipt's detail lines,
        ' so a receipt with no matching detail has a null party. Payments join the supplier with a
        ' left outer join, so a payment with no customer row is still listed with a null party.
        ' Both parts turn a null PDC_Status into 'Pending' and format the voucher date with style
        ' 103 (dd/mm/yyyy). The outer select sorts all cheques by due date, then type, then
        ' number.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select * from (select 'Receipt' as VType,H.Payment_Receipt_Id as VId,H.Payment_Receipt_No as VNo,convert(varchar(10),H.Payment_Receipt_Date,103) as VDate," &
            "(select max(C.Customer_Name) from ELMEVEX_Payment_Receipt_Detail D inner join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=D.LedgerId where D.Payment_Receipt_Id=H.Payment_Receipt_Id) as Party," &
            "H.Mode_Of_Payment_No as ChequeNo,H.PdcDate,H.Payment_Receipt_Amount as Amount,isnull(H.PDC_Status,'Pending') as Status" &
            " from ELMEVEX_PAYMENT_RECEIPT_HEADER H where H.Pdc='Y' and H.Company_Id=@Company_Id and H.PdcDate>=@FromDate and H.PdcDate<@ToDate" &
            " union all select 'Payment',H.Bill_Payment_Id,H.Bill_Payment_No,convert(varchar(10),H.Bill_Payment_Date,103),C.Customer_Name,H.Mode_Of_Payment_No,H.PdcDate,H.Bill_Payment_Amount,isnull(H.PDC_Status,'Pending')" &
            " from ELMEVEX_Bill_Payment_Header H left outer join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where H.PDC='Y' and H.Company_Id=@Company_Id" &
            " and H.PdcDate>=@FromDate and H.PdcDate<@ToDate) as V order by PdcDate,VType,VNo", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)},
            New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerFromDate.Value.Date},
            New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.DateTime, .Value = DateTimePickerToDate.Value.Date.AddDays(1)}})
        ' Cleared before the empty check, so a search that finds nothing leaves no rows from an
        ' earlier search.
        GrdDetails.MaxRows = 0
        ' A missing dataset, no table, or no rows all end in the same message with an empty grid.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The grid is sized once; grid rows are 1-based, so data row i goes to grid row i + 1.
        GrdDetails.MaxRows = Ds.Tables(0).Rows.Count
        For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
            With Ds.Tables(0).Rows(i)
                GrdDetails.Row = i + 1
                ' The voucher id rides in this cell's CellTag; UpdateStatus reads it back as the
                ' key of the row to update. Val turns a non-numeric id into 0.
                GrdDetails.Col = COLType : GrdDetails.Text = .Item("VType").ToString : GrdDetails.CellTag = Val(.Item("VId").ToString) : GrdDetails.Lock = True
                GrdDetails.Col = COLNo : GrdDetails.Text = .Item("VNo").ToString : GrdDetails.Lock = True
                GrdDetails.Col = COLDate : GrdDetails.Text = .Item("VDate").ToString : GrdDetails.Lock = True
                GrdDetails.Col = COLParty : GrdDetails.Text = .Item("Party").ToString : GrdDetails.Lock = True
                GrdDetails.Col = COLChequeNo : GrdDetails.Text = .Item("ChequeNo").ToString : GrdDetails.Lock = True
                ' PdcDate cannot be null here because the WHERE clause compares it with @FromDate,
                ' so CDate always has a value to convert.
                GrdDetails.Col = COLPdcDate : GrdDetails.Text = Format(CDate(.Item("PdcDate")), "dd/MM/yyyy") : GrdDetails.Lock = True
                ' The amount is shown in the program's rounding format, Gen_Roundoff_Format.
                GrdDetails.Col = COLAmount : GrdDetails.Text = Format(Val(.Item("Amount").ToString), Gen_Roundoff_Format) : GrdDetails.Lock = True
                ' Status is left unlocked, and its CellTag keeps the text as loaded. UpdateStatus
                ' compares the edited text against that tag to find changed rows.
                GrdDetails.Col = COLStatus : GrdDetails.Text = .Item("Status").ToString : GrdDetails.CellTag = GrdDetails.Text
            End With
        Next
    End Sub

    ''' <summary>Stores the statuses changed (Pending, Cleared or Bounced) and lists the cheques again.</summary>
    Private Sub UpdateStatus()
        ' Each table is named after the database table it updates, and its columns after that
        ' table's key and status columns. The dataset is sent as XML through GetXMLDoc, and every
        ' row is marked OpType "Edit".
        Dim ds As New DataSet("PDCStatus")
        Dim Receipts As New DataTable("ELMEVEX_PAYMENT_RECEIPT_HEADER"), Payments As New DataTable("ELMEVEX_Bill_Payment_Header")
        ' Columns are added without types, so every value travels as text.
        For Each C As String In New String() {"Payment_Receipt_Id", "PDC_Status", "OpType"} : Receipts.Columns.Add(C) : Next
        For Each C As String In New String() {"Bill_Payment_Id", "PDC_Status", "OpType"} : Payments.Columns.Add(C) : Next
        For r As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = r : GrdDetails.Col = COLStatus
            ' Trimming and proper-casing the text before comparing means " cleared" and "CLEARED"
            ' both become "Cleared".
            Dim Status As String = StrConv(Trim(GrdDetails.Text), VbStrConv.ProperCase)
            ' Rows whose normalised text equals the loaded status are skipped. Retyping "pending"
            ' on a Pending row therefore sends nothing.
            If Status = GrdDetails.CellTag Then Continue For
            ' Any other word stops the whole save before anything is sent, including rows already
            ' collected, and puts the cursor on the offending cell.
            If Array.IndexOf(New String() {"Pending", "Cleared", "Bounced"}, Status) < 0 Then
                MsgBox("Status should be Pending, Cleared or Bounced", MsgBoxStyle.Information, Me.Text)
                GrdDetails.SetActiveCell(COLStatus, r)
                Exit Sub
            End If
            ' The Type text chooses the table: "Receipt" goes to receipts, and every other type
            ' goes to payments.
            GrdDetails.Col = COLType
            If GrdDetails.Text = "Receipt" Then Receipts.Rows.Add(Val(GrdDetails.CellTag), Status, "Edit") Else Payments.Rows.Add(Val(GrdDetails.CellTag), Status, "Edit")
        Next
        ' With no changed rows the service is not called.
        If Receipts.Rows.Count + Payments.Rows.Count = 0 Then
            MsgBox("Please Change the Status", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Both tables are always added, even when one has no rows.
        ds.Tables.Add(Receipts) : ds.Tables.Add(Payments)
        Dim StrRes As String
        Try
            ' Network or service failures surface as exceptions here; they are shown and nothing
            ' is reloaded.
            StrRes = New WovenServ.WovenService().PDCUpdate(GetXMLDoc(ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A result whose leading number is 0 counts as failure, and the text itself is shown as
        ' the error. For example "1" passes, while a message such as "Error ..." gives Val = 0 and
        ' is displayed.
        If Val(StrRes) = 0 Then
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        ' Listing again resets every Status CellTag to the saved value, so the next Update sees no
        ' stale changes.
        GetCheques()
    End Sub

    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        ' Listing again replaces the rows, so status edits not yet saved are lost.
        GetCheques()
    End Sub

    Private Sub ButtonUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUpdate.Click
        ' UpdateStatus reads the grid as GetCheques left it, so Update only does something after a
        ' listing.
        UpdateStatus()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
