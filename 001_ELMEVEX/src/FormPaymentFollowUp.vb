' Shows one customer's invoices that still carry a balance, along with the follow-up notes
' recorded against them, and lets the user add, change or delete a note. Customer_Help sets the
' customer and calls LoadDetails, which binds both grids. A new note takes its invoice from the
' selected row of the bills grid, while a double-click on a note loads it with its own invoice for
' Edit or Delete. Save packs one typed row into a DataSet, sends it as XML, and on success clears
' the note and reloads both grids. OpType and BillId are the shared state, and customer search and
' note loading are refused while OpType is New or Edit.
Namespace ELMEVEX
''' <summary>
''' Payment follow-up: the unpaid sales invoices of a customer, and the notes of each call made to
''' collect them (date, next call, remarks), saved through SalesFollowUpSave and listed again.
''' </summary>
Public Class FormPaymentFollowUp
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer
    ' The invoice the note is about: the chosen unpaid bill for a new note, the note's own bill for an edit.
    Dim BillId As Long

    ''' <summary>
    ''' Unlike ClearText, Init also forgets the customer and unbinds both grids; it runs only when
    ''' the form loads.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxCustomer.Text = "" : TextBoxCustomer.Tag = ""
        GridBills.DataSource = Nothing
        GridFollowUp.DataSource = Nothing
        TextBoxCustomer.Enabled = True
        TextBoxCustomer.Focus()
    End Sub
    ''' <summary>
    ''' Resets only the note being written. The customer and grids are left alone, so Cancel and a
    ''' finished save keep the customer on screen.
    ''' </summary>
    Private Sub ClearText()
        OpType = ""
        BillId = 0
        DateTimePickerFollowUpDate.Value = gDate
        DateTimePickerNextDate.Value = gDate
        TextBoxRemarks.Text = "" : TextBoxRemarks.Tag = ""
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        DateTimePickerFollowUpDate.Enabled = Enable
        DateTimePickerNextDate.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxRemarks.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxRemarks.Focus()
            Case "Delete"
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' Cancel drops only the note being written.
                ClearText()
            Case "Help"
                ' OpType is cleared so that Customer_Help is not refused.
                OpType = "" : Customer_Help()
        End Select
    End Sub

    Private Sub FormPaymentFollowUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormPaymentFollowUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Enter becomes Tab in every control on this form, the customer box included.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Customer_Help()
    End Sub
    Private Sub LabelCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomer.Click
        ' Clicking the label works like pressing F2 in the customer box.
        TextBoxCustomer_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub Customer_Help()
        ' While a note is being written, the customer stays as it is.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Customers of this company, and customers marked common to all companies, are
            ' offered.
            Ret = clsSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common='1')", "")
            If Ret.Ret = True Then
                TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                ' ClearText runs after the customer is set and does not touch it, so the new
                ' customer stays while any half-written note is dropped.
                ClearText()
                LoadDetails()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>The customer's unpaid invoices (net amount less what receipts and credit notes took) and its follow-up notes.</summary>
    Private Sub LoadDetails()
        ' Both queries use these same two parameters.
        Dim Params() As WovenServ.SqlParameter = {
            New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCustomer.Tag)},
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)}}
        ' The balance is the net amount less the received and credit-noted amounts, with a missing
        ' value taken as 0. Cancelled bills and bills at 0 or below are left out: net 1000,
        ' received 600 and credit note 100 gives 300 and is listed, while received 900 gives 0 and
        ' is not.
        Dim DsBills As DataSet = ModMain.FillDatasetFromQuery("select Sales_Bill_Id,Sales_Bill_No as Bill_No,convert(varchar(10),Sales_Bill_Date,103) as Bill_Date,Net_Amount," &
            "Net_Amount-isnull(Update_Received_Amount,0)-isnull(Update_Credit_Note_Amount,0) as Balance from ELMEVEX_Sales_Bill_Header" &
            " where Customer_Id=@Customer_Id and Company_Id=@Company_Id and isnull(Cancellation,'N')<>'Y'" &
            " and Net_Amount-isnull(Update_Received_Amount,0)-isnull(Update_Credit_Note_Amount,0)>0 order by Sales_Bill_Date,Sales_Bill_No", Params)
        ' The left join keeps a note even when its bill is not found, showing a blank Bill_No.
        ' Notes are sorted by id, highest first.
        Dim DsNotes As DataSet = ModMain.FillDatasetFromQuery("select F.FollowUp_Id,F.Sales_Bill_Id,SB.Sales_Bill_No as Bill_No," &
            "convert(varchar(10),F.FollowUp_Date,103) as FollowUp_Date,convert(varchar(10),F.Next_FollowUp_Date,103) as Next_FollowUp_Date,F.Remarks" &
            " from ELMEVEX_Sales_FollowUp as F left outer join ELMEVEX_Sales_Bill_Header as SB on SB.Sales_Bill_Id=F.Sales_Bill_Id" &
            " where F.Customer_Id=@Customer_Id and F.Company_Id=@Company_Id order by F.FollowUp_Id desc", Params)
        ' A missing result leaves that grid empty.
        GridBills.DataSource = If(DsBills IsNot Nothing AndAlso DsBills.Tables.Count > 0, DsBills.Tables(0), Nothing)
        GridFollowUp.DataSource = If(DsNotes IsNot Nothing AndAlso DsNotes.Tables.Count > 0, DsNotes.Tables(0), Nothing)
        ' Columns are generated on binding, so the id columns are hidden afterwards, and Contains
        ' guards the unbound case. The hidden ids are still read by the double-click and by
        ' Validate_ToSave.
        If GridBills.Columns.Contains("Sales_Bill_Id") Then GridBills.Columns("Sales_Bill_Id").Visible = False
        For Each Col As String In {"FollowUp_Id", "Sales_Bill_Id"}
            If GridFollowUp.Columns.Contains(Col) Then GridFollowUp.Columns(Col).Visible = False
        Next
    End Sub

    ''' <summary>A double-click on a note brings it back for an edit or a delete.</summary>
    Private Sub GridFollowUp_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GridFollowUp.CellDoubleClick
        ' Row -1 is the header row. A note cannot be loaded while another is being written.
        If e.RowIndex < 0 Or OpType = "New" Or OpType = "Edit" Then Exit Sub
        With GridFollowUp.Rows(e.RowIndex)
            ' The note id is kept in the remarks box's Tag, and Save sends it back.
            TextBoxRemarks.Tag = Val(.Cells("FollowUp_Id").Value)
            BillId = Val(.Cells("Sales_Bill_Id").Value)
            ' LoadDetails formats these dates with style 103, which gives dd/MM/yyyy.
            DateTimePickerFollowUpDate.Value = Date.ParseExact(CStr(.Cells("FollowUp_Date").Value), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            DateTimePickerNextDate.Value = Date.ParseExact(CStr(.Cells("Next_FollowUp_Date").Value), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            TextBoxRemarks.Text = .Cells("Remarks").Value.ToString
        End With
        ToolbarWhenEditOrDelete(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        ' The form stays in browse mode until Edit or Delete is pressed.
        OpType = ""
    End Sub

    Private Function Validate_ToSave() As Boolean
        If Val(TextBoxCustomer.Tag) = 0 Then
            MsgBox("Please Select the Customer", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' Only a new note takes its bill from the bills grid's current row; Edit and Delete keep
        ' the bill of the note loaded by the double-click. With no current row, BillId is 0 and
        ' the save is refused.
        If OpType = "New" Then BillId = If(GridBills.CurrentRow Is Nothing, 0, Val(GridBills.CurrentRow.Cells("Sales_Bill_Id").Value))
        If BillId = 0 Then
            MsgBox("Please Select the Invoice", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' A delete needs no remarks.
        If Trim(TextBoxRemarks.Text) = "" And OpType <> "Delete" Then
            MsgBox("Please Enter the Remarks", MsgBoxStyle.Information, Me.Text)
            If TextBoxRemarks.Enabled Then TextBoxRemarks.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_Sales_FollowUp")
        Dim dt As New DataTable("ELMEVEX_Sales_FollowUp")
        Cursor = Cursors.AppStarting
        With dt
            ' The columns are typed, so each value put into the row must convert to its column's
            ' type.
            .Columns.Add("FollowUp_Id", Type.GetType("System.Int64"))
            .Columns.Add("Sales_Bill_Id", Type.GetType("System.Int64"))
            .Columns.Add("Customer_Id", Type.GetType("System.Int64"))
            .Columns.Add("Company_Id", Type.GetType("System.Int64"))
            .Columns.Add("FollowUp_Date", Type.GetType("System.DateTime"))
            .Columns.Add("Next_FollowUp_Date", Type.GetType("System.DateTime"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("Created_By", Type.GetType("System.Int64"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' A new note goes out with id 0; the server gives it the next one.
        dr("FollowUp_Id") = IIf(OpType = "New", 0, Val(TextBoxRemarks.Tag))
        dr("Sales_Bill_Id") = BillId
        dr("Customer_Id") = Val(TextBoxCustomer.Tag)
        dr("Company_Id") = Val(gblCompId)
        ' .Date drops the time part of the picked value.
        dr("FollowUp_Date") = DateTimePickerFollowUpDate.Value.Date
        dr("Next_FollowUp_Date") = DateTimePickerNextDate.Value.Date
        dr("Remarks") = Trim(TextBoxRemarks.Text)
        dr("Created_By") = Val(gblUserId)
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            StrRes = wCode.SalesFollowUpSave(GetXMLDoc(ds), Nothing)
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A blank answer has already been turned into success, so any text that Val reads as 0 is
        ' a message from the server and is shown as it is.
        If Val(StrRes) = 0 Then
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Me.Text)
        ClearText()
        ' Reloading shows the changed note and drops bills whose balance has since reached 0.
        LoadDetails()
    End Function

    Private Sub FormPaymentFollowUp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
