' Enters, finds, edits, deletes and prints credit notes against a customer's open sales bills.
' OpType drives the screen: "New" and "Edit" enable the controls, "" means browsing a loaded note
' or an empty screen, and "Delete" is set just before Save. After New and a customer pick,
' ButtonBills fills the grid with pending bills, each row keeping its Sales_Bill_Id in the
' bill-number cell's CellTag. Validate_ToSave checks the amounts, and Save sends a header table
' and a detail table of the lines above 0. Note_Help loads a saved note read-only and keeps its id
' in TextBoxNoteNo.Tag, which Edit, Delete and Print reuse.
Namespace ELMEVEX
''' <summary>
''' Credit note (accounts): amounts credited to a customer (a ledger of ELMEVEX_CUSTOMER_MST) against his sales bills,
''' no goods. Saved through CreditNoteSave into ELMEVEX_CREDIT_NOTE_HEADER (number given by the server) and
''' ELMEVEX_CREDIT_NOTE_DETAIL (one row per bill), deleted through CreditNoteDelete, found again through
''' ELMEVEX_CreditNoteHelp.
''' </summary>
Public Class FormPayment
    ''' <summary>
    ''' An empty string means browsing. TextBoxLedger_KeyDown and Note_Help choose their path from
    ''' this value.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    ''' <summary>Grid columns are 1-based: the bill's Sales_Bill_Id is the CellTag of COLBillNo.</summary>
    Const COLBillNo = 1
    Const COLBillDate = 2
    Const COLBalance = 3
    Const COLAmount = 4
    Const COLNarration = 5

    Private Sub Init()
        ' ClearText disables the number and customer boxes, and Init reopens both. A number can
        ' then be typed for Search, and Enter in the customer box opens Note_Help while OpType is
        ' "".
        ClearText()
        TextBoxNoteNo.Enabled = True
        TextBoxLedger.Enabled = True
        TextBoxLedger.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        TextBoxNoteNo.Text = "" : TextBoxNoteNo.Tag = ""
        TextBoxLedger.Text = "" : TextBoxLedger.Tag = ""
        TextBoxRemarks.Text = ""
        DateTimePickerNoteDate.Value = Today
        GrdDetails.MaxRows = 0
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' The number box stays disabled while editing, because the number comes from the server on
        ' save or from Note_Help on load.
        TextBoxNoteNo.Enabled = False
        TextBoxLedger.Enabled = Enable
        DateTimePickerNoteDate.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
        ButtonBills.Enabled = Enable
        GrdDetails.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxLedger.Focus()
            Case "Edit"
                ' Edit keeps the loaded note's id in TextBoxNoteNo.Tag, so Save sends it as
                ' Credit_Note_Id and the note is updated instead of added.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Answering No leaves OpType unchanged. Yes goes to Save, which skips validation
                ' for Delete.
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
                ' OpType is cleared first because Note_Help returns at once while OpType is New or
                ' Edit.
                OpType = "" : Note_Help()
        End Select
    End Sub

    Private Sub FormPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid has five columns ending with Narration, and the captions go in row 0.
        GrdDetails.MaxCols = COLNarration
        Dim Captions() As String = {"Bill No", "Bill Date", "Balance", "Amount", "Narration"}
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        Init()
    End Sub
    Private Sub FormPayment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Enter moves to the next control, except in the grid, where Enter belongs to cell
            ' editing, and in the customer box, where it opens the help.
            If e.KeyCode = Keys.Enter AndAlso Not GrdDetails.Focused AndAlso Not TextBoxLedger.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        ' Positions 3 and 6 hold F1 and are excluded, so F1 presses no button. Every other index
        ' equals the button's position in the toolbar.
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    ''' <summary>Enter or F2 on the customer: the ledger help; a new customer empties the bills.</summary>
    Private Sub TextBoxLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxLedger.KeyDown
        If e.KeyCode <> Keys.F2 AndAlso e.KeyCode <> Keys.Enter Then Exit Sub
        ' Outside New and Edit, the key searches saved notes instead of picking a customer.
        If OpType <> "New" And OpType <> "Edit" Then Note_Help() : Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxLedger.Text))
        If Ret.Ret = False Then Exit Sub
        ' A different customer empties the grid, since its bills belong to the previous customer.
        ' Picking the same customer keeps the rows and typed amounts.
        If Val(TextBoxLedger.Tag) <> Ret.Customer_Id Then GrdDetails.MaxRows = 0
        TextBoxLedger.Tag = Ret.Customer_Id
        TextBoxLedger.Text = Trim(Ret.Customer_Name)
    End Sub

    ''' <summary>The customer's sales bills with a balance still open; a bill already listed is not added again.</summary>
    Private Sub ButtonBills_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBills.Click
        If Val(TextBoxLedger.Tag) = 0 Then
            MsgBox("Please Select the Customer", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim Param As New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxLedger.Tag)}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_PaymentReceipt_PendingBills", New WovenServ.SqlParameter() {Param}).OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        For Each R As DataRow In Ds.Tables(0).Rows
            ' Bills already in the grid are skipped, so pressing Bills again adds only new ones
            ' and keeps the amounts already typed.
            If FindBill(Val(R("Sales_Bill_Id").ToString)) > 0 Then Continue For
            ' The balance is the bill amount less what is already paid, e.g. 1000 - 400 = 600. The
            ' amount to credit starts at 0.
            AddRow(Val(R("Sales_Bill_Id").ToString), R("Sales_Bill_No").ToString, R("Sales_Bill_Date").ToString, Val(R("Bill_Amount").ToString) - Val(R("Already_Paid_Amount").ToString), 0, "")
        Next
    End Sub
    Private Function FindBill(ByVal BillId As Long) As Integer
        ' Returns the 1-based row whose bill-number CellTag equals BillId, or 0 when there is
        ' none. It moves the grid's active Row and Col while scanning.
        For r As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = r : GrdDetails.Col = COLBillNo
            If Val(GrdDetails.CellTag) = BillId Then Return r
        Next
        Return 0
    End Function
    Private Sub AddRow(ByVal BillId As Long, ByVal BillNo As String, ByVal BillDate As String, ByVal Balance As Double, ByVal Amount As Double, ByVal Narration As String)
        GrdDetails.MaxRows += 1
        GrdDetails.Row = GrdDetails.MaxRows
        ' Bill number, date and balance are locked, so only amount and narration can be edited.
        ' The bill id rides in CellTag, not in any visible cell.
        GrdDetails.Col = COLBillNo : GrdDetails.Text = BillNo : GrdDetails.CellTag = BillId : GrdDetails.Lock = True
        GrdDetails.Col = COLBillDate : GrdDetails.Text = BillDate : GrdDetails.Lock = True
        GrdDetails.Col = COLBalance : GrdDetails.Text = Format(Balance, Gen_Roundoff_Format) : GrdDetails.Lock = True
        GrdDetails.Col = COLAmount : GrdDetails.Text = Format(Amount, Gen_Roundoff_Format)
        GrdDetails.Col = COLNarration : GrdDetails.Text = Narration
    End Sub

    ''' <summary>A customer, and at least one bill with an amount not above its balance; bills left at 0 are not saved.</summary>
    Private Function Validate_ToSave() As Boolean
        If OpType = "Delete" Then Return True
        If Val(TextBoxLedger.Tag) = 0 Then
            MsgBox("Please Select the Customer", MsgBoxStyle.Information, Me.Text)
            TextBoxLedger.Focus()
            Exit Function
        End If
        Dim Total As Double = 0
        For r As Integer = 1 To GrdDetails.MaxRows
            GrdDetails.Row = r : GrdDetails.Col = COLBalance
            ' Commas from the number format are stripped before Val, which stops at the first
            ' comma, so "1,200.00" would otherwise read as 1.
            Dim Balance As Double = Val(Replace(GrdDetails.Text, ",", ""))
            GrdDetails.Col = COLAmount
            Dim Amount As Double = Val(Replace(GrdDetails.Text, ",", ""))
            ' The first row whose amount exceeds its balance gets focus, and nothing is saved.
            If Amount > Balance Then
                MsgBox("Amount should not exceed the Balance", MsgBoxStyle.Information, Me.Text)
                GrdDetails.SetActiveCell(COLAmount, r)
                Exit Function
            End If
            Total += Amount
        Next
        ' The total over all rows has to be above 0. For example, amounts 300 and 0 pass, and only
        ' the 300 line is saved.
        If Total <= 0 Then
            MsgBox("Please Enter the Amount", MsgBoxStyle.Information, Me.Text)
            ButtonBills.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            If OpType = "Delete" Then
                ' Delete sends only the note id taken from TextBoxNoteNo.Tag.
                StrRes = New WovenServ.WovenService().CreditNoteDelete(Val(TextBoxNoteNo.Tag))
            Else
                Dim ds As New DataSet("ELMEVEX_CREDIT_NOTE_HEADER")
                Dim dt As New DataTable("ELMEVEX_CREDIT_NOTE_HEADER")
                For Each C As String In New String() {"Credit_Note_Id", "Credit_Note_No", "Credit_Note_Date", "Customer_Id", "Company_Id", "Branch_Id", "Remarks", "Type", "Created_By", "OpType"}
                    dt.Columns.Add(C)
                Next
                ' A new note goes out with id and number 0: the server gives both.
                dt.Rows.Add(Val(TextBoxNoteNo.Tag), Val(TextBoxNoteNo.Text), DtToYMD(DateTimePickerNoteDate.Value), Val(TextBoxLedger.Tag), Val(gblCompId), Val(gblBranchId), Trim(TextBoxRemarks.Text), "A", Val(gblUserId), OpType)
                ds.Tables.Add(dt)
                Dim dtl As New DataTable("ELMEVEX_CREDIT_NOTE_DETAIL")
                For Each C As String In New String() {"Credit_Note_Detail_Id", "Credit_Note_Id", "Sales_Bill_Id", "Narration", "Credit_Note_Amount", "OpType"}
                    dtl.Columns.Add(C)
                Next
                ' The lines are all sent again on an edit (CreditNoteSave drops the old ones).
                For r As Integer = 1 To GrdDetails.MaxRows
                    GrdDetails.Row = r
                    GrdDetails.Col = COLAmount : Dim Amount As Double = Val(Replace(GrdDetails.Text, ",", ""))
                    If Amount <= 0 Then Continue For
                    GrdDetails.Col = COLNarration : Dim Narration As String = Trim(GrdDetails.Text)
                    GrdDetails.Col = COLBillNo
                    ' Each line gets detail id 0 and the note id from Tag, which is 0 for a new
                    ' note. The bill id comes from the CellTag of the bill-number cell.
                    dtl.Rows.Add(0, Val(TextBoxNoteNo.Tag), Val(GrdDetails.CellTag), Narration, Amount, "New")
                Next
                ds.Tables.Add(dtl)
                StrRes = New WovenServ.WovenService().CreditNoteSave(GetXMLDoc(ds))
            End If
            ' An empty reply counts as success by becoming 1.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A reply that reads as 0, which includes any non-numeric text, is shown as the error.
        ' Otherwise the screen resets through Init.
        If Val(StrRes) = 0 Then
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        ElseIf OpType = "Delete" Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        End If
    End Function

    ''' <summary>Search: this company's credit notes (the one whose number is typed, if one is), their bills with the balance they leave open.</summary>
    Private Sub Note_Help()
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Try
            ' A typed note number narrows the search to that number. A blank number or 0 searches
            ' all of this company's notes.
            Dim Ret As clsGblSearch.ELMEVEX_CreditNoteType = New clsGblSearch().ELMEVEX_CreditNoteHelp("", " and ELMEVEX_CREDIT_NOTE_HEADER.Company_Id = " & Val(gblCompId) & IIf(Val(TextBoxNoteNo.Text) <> 0, " and ELMEVEX_CREDIT_NOTE_HEADER.Credit_Note_No = " & Val(TextBoxNoteNo.Text), ""))
            If Ret.Ret = False Then Exit Sub
            ' Balance adds this note's own amount back to the bill's open balance, showing what
            ' was open before the note. For example, 1000 - (300 + 200) + 150 = 650 when the 200
            ' credited includes this note's 150. On Edit, the Amount-not-above-Balance check
            ' therefore compares against that figure.
            Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select H.Remarks,convert(varchar(10),H.Credit_Note_Date,103) as NoteDate,D.Sales_Bill_Id,B.Sales_Bill_No,convert(varchar(10),B.Sales_Bill_Date,103) as Sales_Bill_Date," &
                "B.Net_Amount - (B.Update_Received_Amount + B.Update_Credit_Note_Amount) + D.Credit_Note_Amount as Balance,D.Credit_Note_Amount,D.Narration" &
                " from ELMEVEX_CREDIT_NOTE_HEADER as H inner join ELMEVEX_CREDIT_NOTE_DETAIL as D on D.Credit_Note_Id=H.Credit_Note_Id inner join ELMEVEX_Sales_Bill_Header as B on B.Sales_Bill_Id=D.Sales_Bill_Id" &
                " where H.Credit_Note_Id=@Credit_Note_Id order by D.Credit_Note_Detail_Id", {
                New WovenServ.SqlParameter With {.ParameterName = "@Credit_Note_Id", .DbType = WovenServ.DbType.Int64, .Value = Ret.Credit_Note_Id}})
            GrdDetails.MaxRows = 0
            TextBoxNoteNo.Tag = Ret.Credit_Note_Id
            TextBoxNoteNo.Text = Ret.Credit_Note_No
            ' The help returns the date as dd/MM/yyyy text, and ParseExact throws on any other
            ' shape, which the Catch then shows.
            DateTimePickerNoteDate.Value = Date.ParseExact(Ret.Credit_Note_Date, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            TextBoxLedger.Tag = Ret.Customer_Id
            TextBoxLedger.Text = Ret.Customer_Name
            TextBoxRemarks.Text = Ret.Remarks
            If Ds IsNot Nothing AndAlso Ds.Tables.Count > 0 Then
                For Each R As DataRow In Ds.Tables(0).Rows
                    AddRow(Val(R("Sales_Bill_Id").ToString), R("Sales_Bill_No").ToString, R("Sales_Bill_Date").ToString, Val(R("Balance").ToString), Val(R("Credit_Note_Amount").ToString), R("Narration").ToString)
                Next
            End If
            ' The loaded note stays read-only with OpType "" until Edit or Delete is pressed.
            ToolbarWhenEditOrDelete(tbrGeneral)
            Enable_Disable_Controls(False)
            OpType = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormPayment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ' Print: the note's bill lines (USP_CreditNote_Detail_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' The note id comes from TextBoxNoteNo.Tag, which only Note_Help sets and ClearText
        ' empties, so it reads as 0 when no note is loaded.
        VoucherPrint(Me, Val(TextBoxNoteNo.Tag), "@Credit_Note_Id", "USP_CreditNote_Detail_RdlcPrint", "CreditNotePrint",
                     "VoucherNo", TextBoxNoteNo.Text, "VoucherDate", Format(DateTimePickerNoteDate.Value, "dd/MM/yyyy"), "Ledger", TextBoxLedger.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
