' Keeps one collection slip per record, holding a customer, one of that customer's branches, a
' date and remarks, and lets the user create, edit, delete, find and print slips. OpType holds the
' mode: blank while browsing, otherwise New, Edit or Delete, and the customer and search handlers
' branch on it. Add and Edit enable the fields. Save and Delete both run Save, which sends a
' one-row DataSet as XML to the service and resets the form through Init on success. Slip_Help
' fills the fields from a found slip and puts the form back in browse mode with Edit and Delete
' offered.
Namespace ELMEVEX
''' <summary>
''' Payment collection slip: a slip to collect the dues of a customer's branch (ELMEVEX_BRANCH_MST). Saved through
''' PaymentCollectionSave into ELMEVEXPaymentCollectionSlip (number given by the server), found again through
''' ELMEVEX_PaymentCollectionHelp.
''' </summary>
Public Class FormPaymentCollection
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    ''' <summary>
    ''' ClearText disables the slip number, so it is enabled again here to let the user type a
    ''' number to search for.
    ''' </summary>
    Private Sub Init()
        ClearText()
        TextBoxSlipNo.Enabled = True
        TextBoxCustomer.Enabled = True
        TextBoxCustomer.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        ' Each box keeps the record id in its Tag and the name in its Text. Val of an empty Tag
        ' gives 0, which the checks read as nothing chosen.
        TextBoxSlipNo.Text = "" : TextBoxSlipNo.Tag = ""
        TextBoxCustomer.Text = "" : TextBoxCustomer.Tag = ""
        TextBoxBranch.Text = "" : TextBoxBranch.Tag = ""
        TextBoxRemarks.Text = ""
        DateTimePickerSlipDate.Value = Today
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' The slip number is disabled in both states; only Init enables it, for searching.
        TextBoxSlipNo.Enabled = False
        TextBoxCustomer.Enabled = Enable
        TextBoxBranch.Enabled = Enable
        DateTimePickerSlipDate.Enabled = Enable
        TextBoxRemarks.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' Each case matches the Tag string of a toolbar button.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxCustomer.Focus()
            Case "Edit"
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
            Case "Delete"
                ' Delete also goes through Save, with OpType set to Delete, so validation is
                ' skipped and the loaded slip's ids are sent.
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
                ' OpType is cleared first because Slip_Help does nothing in New or Edit mode.
                OpType = "" : Slip_Help()
        End Select
    End Sub

    Private Sub FormPaymentCollection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormPaymentCollection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Enter moves to the next control, except in the customer and branch boxes, where
            ' Enter opens their help.
            If e.KeyCode = Keys.Enter AndAlso Not TextBoxCustomer.Focused AndAlso Not TextBoxBranch.Focused Then SendKeys.Send("{TAB}")
            Exit Sub
        End If
        Talt = 1
        ' Alt shortcuts reach the toolbar buttons by position: 0 New, 1 Edit, 2 Delete, 4 Save, 5 Cancel, 7 Exit, 8 Search.
        Dim Index As Integer = Array.IndexOf(New Keys() {Keys.N, Keys.E, Keys.D, Keys.F1, Keys.S, Keys.C, Keys.F1, Keys.X, Keys.H}, e.KeyCode)
        If Index >= 0 AndAlso Index <> 3 AndAlso Index <> 6 AndAlso tbrGeneral.Buttons(Index).Visible Then
            tbrGeneral_ButtonClick(sender, New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(Index)))
        End If
    End Sub

    ''' <summary>Enter or F2 on the customer: the ledger help; a new customer empties the branch.</summary>
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode <> Keys.F2 AndAlso e.KeyCode <> Keys.Enter Then Exit Sub
        ' Outside New and Edit, the key searches for slips instead of picking a customer.
        If OpType <> "New" And OpType <> "Edit" Then Slip_Help() : Exit Sub
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text))
        If Ret.Ret = False Then Exit Sub
        ' A branch belongs to one customer, so choosing a different customer drops the branch
        ' chosen before.
        If Val(TextBoxCustomer.Tag) <> Ret.Customer_Id Then TextBoxBranch.Text = "" : TextBoxBranch.Tag = ""
        TextBoxCustomer.Tag = Ret.Customer_Id
        TextBoxCustomer.Text = Trim(Ret.Customer_Name)
    End Sub

    ''' <summary>Enter or F2 on the branch: the customer's branches.</summary>
    Private Sub TextBoxBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranch.KeyDown
        If e.KeyCode <> Keys.F2 AndAlso e.KeyCode <> Keys.Enter Then Exit Sub
        ' The branch list is filtered by customer, so a customer must be picked first.
        If Val(TextBoxCustomer.Tag) = 0 Then
            MsgBox("Please Select the Customer", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim Ret As clsGblSearch.ELMEVEX_deliveryatType = New clsGblSearch().ELMEVEX_deliveryathelp(Trim(TextBoxBranch.Text), " and Customer_Id = " & Val(TextBoxCustomer.Tag))
        If Ret.Ret = False Then Exit Sub
        TextBoxBranch.Tag = Ret.Branch_Id
        TextBoxBranch.Text = Trim(Ret.Branch_Name)
    End Sub

    Private Function Validate_ToSave() As Boolean
        ' Delete needs no checks. Every Exit Function below leaves the result False.
        If OpType = "Delete" Then Return True
        If Val(TextBoxCustomer.Tag) = 0 Then
            MsgBox("Please Select the Customer", MsgBoxStyle.Information, Me.Text)
            TextBoxCustomer.Focus()
            Exit Function
        End If
        If Val(TextBoxBranch.Tag) = 0 Then
            MsgBox("Please Select the Branch", MsgBoxStyle.Information, Me.Text)
            TextBoxBranch.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEXPaymentCollectionSlip")
        Dim dt As New DataTable("ELMEVEXPaymentCollectionSlip")
        ' The columns are untyped and the row is filled by position, so the values in Rows.Add
        ' must follow this order.
        For Each C As String In New String() {"PCSId", "PCSNo", "PCSDate", "CustomerId", "BranchId", "Remarks", "CompanyId", "Created_By", "OpType"}
            dt.Columns.Add(C)
        Next
        ' A new slip goes out with id and number 0: the server gives both.
        dt.Rows.Add(Val(TextBoxSlipNo.Tag), Val(TextBoxSlipNo.Text), DtToYMD(DateTimePickerSlipDate.Value), Val(TextBoxCustomer.Tag), Val(TextBoxBranch.Tag), Trim(TextBoxRemarks.Text), Val(gblCompId), Val(gblUserId), OpType)
        ds.Tables.Add(dt)
        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            ' A blank answer counts as success.
            StrRes = New WovenServ.WovenService().PaymentCollectionSave(GetXMLDoc(ds))
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A numeric answer other than 0 means success. Any text that Val reads as 0, such as a
        ' message from the server, is shown as the error: "12" saves, while "Duplicate slip" is
        ' shown.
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

    ''' <summary>Search: this company's slips (the one whose number is typed, if one is).</summary>
    Private Sub Slip_Help()
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        ' A typed slip number narrows the search: with 25 typed, the filter ends in " and pc.PCSNo
        ' = 25"; with nothing typed, all of the company's slips are offered.
        Dim Ret As clsGblSearch.ELMEVEX_PaymentCollectionType = New clsGblSearch().ELMEVEX_PaymentCollectionHelp("", " and pc.CompanyId = " & Val(gblCompId) & IIf(Val(TextBoxSlipNo.Text) <> 0, " and pc.PCSNo = " & Val(TextBoxSlipNo.Text), ""))
        If Ret.Ret = False Then Exit Sub
        TextBoxSlipNo.Tag = Ret.PCSId
        TextBoxSlipNo.Text = Ret.PCSNo
        ' The help returns the date as dd/MM/yyyy text, and ParseExact throws on any other form.
        DateTimePickerSlipDate.Value = Date.ParseExact(Ret.PCSDate, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        TextBoxCustomer.Tag = Ret.CustomerId
        TextBoxCustomer.Text = Ret.CustomerName
        TextBoxBranch.Tag = Ret.BranchId
        TextBoxBranch.Text = Ret.BranchName
        TextBoxRemarks.Text = Ret.Remarks
        ' The fields stay locked and OpType stays blank until Edit or Delete is chosen.
        ToolbarWhenEditOrDelete(tbrGeneral)
        Enable_Disable_Controls(False)
        OpType = ""
    End Sub

    Private Sub FormPaymentCollection_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ' Print: the slip (USP_PaymentCollection_RdlcPrint) and its header as parameters, to the report viewer.
    Private Sub Print()
        ' With no slip loaded, the id sent is 0.
        VoucherPrint(Me, Val(TextBoxSlipNo.Tag), "@PCSId", "USP_PaymentCollection_RdlcPrint", "PaymentCollection_Print",
                     "VoucherNo", TextBoxSlipNo.Text, "VoucherDate", Format(DateTimePickerSlipDate.Value, "dd/MM/yyyy"), "Ledger", TextBoxCustomer.Text, "Narration", TextBoxRemarks.Text)
    End Sub

End Class
End Namespace
