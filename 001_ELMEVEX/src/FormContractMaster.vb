' Keeps a customer's contract records: adds, edits, deletes and searches for them. The OpType
' field drives the form: it is "" while browsing, "New" after Add, "Edit" after Edit and "Delete"
' just before Save. Add fetches the next contract number. The search loads a picked contract into
' the controls, keeping its id in TextBoxContractNo.Tag. Save validates, packs one string row into
' a DataSet, sends its XML to the service and, on success, resets the form through Init. The
' customer box does double duty: it picks a ledger customer while adding or editing, and otherwise
' it searches contracts.
Namespace ELMEVEX
''' <summary>
''' Contract Details (Admin > Contract Details): a customer's contract (its number, date, the period it runs and its
''' value), stored in ELMEVEX_ContractDetails through customerContractdetailsave and found again through the search;
''' the Contract Details Report reads the same rows.
''' </summary>
Public Class FormContractMaster
    ''' <summary>
    ''' OpType is set only to "", "New", "Edit" or "Delete". Customer_Help and Validate_ToSave
    ''' branch on it, and Save sends it as the row's OpType column.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete

    Private Sub Init()
        ClearText()
        ' The customer box stays enabled while browsing, because Enter there starts the contract
        ' search.
        TextBoxCustomer.Enabled = True
        TextBoxCustomer.Focus()
    End Sub
    Private Sub ClearText()
        OpType = ""
        ' Empty Tags make Val give 0. A customer id of 0 fails validation, and a contract id of 0
        ' is what Save sends for a new record.
        TextBoxCustomer.Text = "" : TextBoxCustomer.Tag = ""
        TextBoxContractNo.Text = "" : TextBoxContractNo.Tag = ""
        LabelContractNoValue.Text = "" : TextBoxValue.Text = ""
        DateTimePickerContractDate.Value = CDate(gDate)
        DateTimePickerFromDate.Value = CDate(gDate)
        DateTimePickerToDate.Value = CDate(gDate)
        CheckBoxActive.Checked = True
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        ' The customer box is left out here, so it stays usable in every mode.
        TextBoxContractNo.Enabled = Enable : TextBoxValue.Enabled = Enable : CheckBoxActive.Enabled = Enable
        DateTimePickerContractDate.Enabled = Enable : DateTimePickerFromDate.Enabled = Enable : DateTimePickerToDate.Enabled = Enable
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' The clicked toolbar button's Tag string selects the action.
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                ' The contract takes the company's next running number.
                Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select isnull(max(Contract_No),0)+1 as Contract_No from ELMEVEX_ContractDetails where company_id=@Company_Id",
                    {New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompId)}})
                ' On an empty table isnull gives 0+1 = 1. If the highest number is 7, the new one
                ' is 8.
                LabelContractNoValue.Text = Val(Ds.Tables(0).Rows(0)("Contract_No"))
                TextBoxCustomer.Focus()
            Case "Edit"
                ' Edit keeps the loaded values and the contract id in TextBoxContractNo.Tag, so
                ' Save sends the existing id.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxContractNo.Focus()
            Case "Delete"
                ' Answering No leaves OpType and the loaded record unchanged.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                OpType = "Delete"
                ' Delete skips the field checks and sends the loaded row with OpType "Delete".
                Save()
            Case "Exit"
                Me.Close()
            Case "Save"
                Save()
            Case "Mode"
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = vbNo Then Exit Sub
                ' After confirmation, Init discards whatever was entered.
                Init()
            Case "Help"
                ' OpType is cleared first, so a search started mid-edit returns the form to
                ' browsing.
                OpType = "" : Contract_Help()
        End Select
    End Sub

    Private Sub FormContractMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormContractMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub TextBoxCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCustomer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Customer_Help()
    End Sub
    Private Sub LabelCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCustomer.Click
        Customer_Help()
    End Sub

    ''' <summary>While adding or editing, the ledger help picks the customer; else Enter searches the customer's contracts.</summary>
    Private Sub Customer_Help()
        ' In a single-line If, both statements after Then are conditional, so Exit Sub runs only
        ' when the contract search ran.
        If OpType <> "New" And OpType <> "Edit" Then Contract_Help() : Exit Sub
        Try
            Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().LedgerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y' and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)")
            If Help.Ret = True Then
                TextBoxCustomer.Text = Trim(Help.Customer_Name)
                TextBoxCustomer.Tag = Val(Help.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>The company's contracts, searched by customer name; the one picked is shown to edit or delete.</summary>
    Private Sub Contract_Help()
        ' The shared column arrays get 11 entries, indexes 0 to 10, one for each selected column.
        ReDim StrColName(10), StrColCap(10), StrColWidth(10)
        Dim Cols() As String = {"contract_ID", "Customer_Name", "Contract_No", "Contract_Detail_No", "Contract_date", "Contract_from_date", "Contract_To_date", "Contract_Value", "Active", "Customer_id", "company_id"}
        Dim Caps() As String = {"Id", "Customer", "No", "Contract No", "Date", "From", "To", "Value", "Active", "", ""}
        For i As Integer = 0 To 10
            ' Width 0 hides the id column (index 0) and the two uncaptioned id columns. Every
            ' other column is 100 wide.
            StrColName(i) = Cols(i) : StrColCap(i) = Caps(i) : StrColWidth(i) = IIf(Caps(i) = "" Or i = 0, 0, 100)
        Next
        ' Style 103 turns the dates into dd/mm/yyyy text, which the ParseExact calls below read
        ' back with the matching "dd/MM/yyyy" pattern.
        HelpQry = "select CD.contract_ID,CM.Customer_Name,CD.Contract_No,CD.Contract_Detail_No,convert(varchar(10),CD.Contract_date,103) as Contract_date," &
                  "convert(varchar(10),CD.Contract_from_date,103) as Contract_from_date,convert(varchar(10),CD.Contract_To_date,103) as Contract_To_date,CD.Contract_Value,CD.Active," &
                  "CD.Customer_id,CD.company_id from ELMEVEX_ContractDetails CD inner join ELMEVEX_CUSTOMER_MST CM on CM.Customer_Id=CD.Customer_id where CD.company_id=" & Val(gblCompId) &
                  " Order by CD.contract_ID desc"
        Dim Ret As New clsGblSearch.ELMEVEX_ContractDetailsType
        Try
            Dim Hlp As New frmHelp
            ' The typed customer text seeds the search. The pick is read from HelpDT's first row,
            ' and an empty HelpDT leaves the form as it was.
            If Hlp.PopulateControls(1, "Contract Details Help", 1, Trim(TextBoxCustomer.Text), True) Then Hlp.ShowDialog()
            If HelpDT.Rows.Count = 0 Then Exit Sub
            With HelpDT.Rows(0)
                Ret.contract_ID = Val(.Item("contract_ID")) : Ret.customername = Trim(.Item("Customer_Name")) : Ret.Customer_id = Val(.Item("Customer_id"))
                Ret.Contract_No = Val(.Item("Contract_No")) : Ret.Contract_Detail_No = Trim(.Item("Contract_Detail_No"))
                Ret.Contract_date = Trim(.Item("Contract_date")) : Ret.Contract_from_date = Trim(.Item("Contract_from_date")) : Ret.Contract_To_date = Trim(.Item("Contract_To_date"))
                Ret.Contract_Value = Val(.Item("Contract_Value")) : Ret.Active = Trim(.Item("Active")) : Ret.company_id = Val(.Item("company_id")) : Ret.Ret = True
            End With
            TextBoxCustomer.Text = Ret.customername : TextBoxCustomer.Tag = Ret.Customer_id
            ' The Tag carries the contract id that Save sends as contract_ID for an edit or
            ' delete.
            TextBoxContractNo.Text = Ret.Contract_Detail_No : TextBoxContractNo.Tag = Ret.contract_ID
            LabelContractNoValue.Text = Ret.Contract_No
            ' A value not in dd/MM/yyyy form throws here, and the Catch below reports it.
            DateTimePickerContractDate.Value = Date.ParseExact(Ret.Contract_date, "dd/MM/yyyy", Nothing)
            DateTimePickerFromDate.Value = Date.ParseExact(Ret.Contract_from_date, "dd/MM/yyyy", Nothing)
            DateTimePickerToDate.Value = Date.ParseExact(Ret.Contract_To_date, "dd/MM/yyyy", Nothing)
            ' A value of 1500 shows as "1500.00".
            TextBoxValue.Text = Format(Ret.Contract_Value, "0.00")
            CheckBoxActive.Checked = (Ret.Active = "Y")
            ToolbarWhenEditOrDelete(tbrGeneral)
            ' The fields stay locked until Edit is pressed.
            Enable_Disable_Controls(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Each Exit Function leaves without a Return, so the Boolean result is False.
    ''' </summary>
    Private Function Validate_ToSave() As Boolean
        If OpType = "Delete" Then Return True
        If Val(TextBoxCustomer.Tag) = 0 Then
            MsgBox("Please Select the Customer", MsgBoxStyle.Information, Me.Text)
            TextBoxCustomer.Focus()
            Exit Function
        End If
        If Trim(TextBoxContractNo.Text) = "" Then
            MsgBox("Please Enter the Contract No", MsgBoxStyle.Information, Me.Text)
            TextBoxContractNo.Focus()
            Exit Function
        End If
        ' Equal dates pass, making a one-day contract.
        If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
            MsgBox("From date should be less than To date", MsgBoxStyle.Information, Me.Text)
            DateTimePickerFromDate.Focus()
            Exit Function
        End If
        ' Val("abc") is 0, so that text is rejected. Val("12abc") is 12, so that text passes.
        If Val(TextBoxValue.Text) <= 0 Then
            MsgBox("Please Enter the Contract Value", MsgBoxStyle.Information, Me.Text)
            TextBoxValue.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Function Save()
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_ContractDetails")
        Dim dt As New DataTable("ELMEVEX_ContractDetails")
        ' Every column is a string, and this column order must match the order of the values in
        ' Rows.Add below.
        For Each C As String In {"contract_ID", "Customer_id", "Contract_No", "Contract_date", "Contract_Detail_No", "Contract_from_date", "Contract_To_date", "Contract_Value", "Active", "company_id", "Created_By", "Modify_By", "OpType"}
            dt.Columns.Add(C, Type.GetType("System.String"))
        Next
        ' contract_ID is 0 for a new record and the loaded id for an edit or delete. Created_By
        ' and Modify_By both carry the current user.
        dt.Rows.Add(Val(TextBoxContractNo.Tag), Val(TextBoxCustomer.Tag), Val(LabelContractNoValue.Text), DtToYMD(DateTimePickerContractDate.Value), Trim(TextBoxContractNo.Text),
                    DtToYMD(DateTimePickerFromDate.Value), DtToYMD(DateTimePickerToDate.Value), Val(TextBoxValue.Text), IIf(CheckBoxActive.Checked, "Y", "N"), Val(gblCompId),
                    Val(gblUserId), Val(gblUserId), OpType)
        ds.Tables.Add(dt)
        Dim StrRes As String
        Cursor = Cursors.AppStarting
        Try
            StrRes = New WovenServ.WovenService().customerContractdetailsave(GetXMLDoc(ds))
            ' An empty reply is counted as success (1).
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' The cursor is restored before leaving on failure, since the line after the Try block
            ' does not run in that case.
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        ' A reply whose text begins with a non-zero number means success. A reply that starts with
        ' text has Val 0 and falls to the "50001" check, then to showing the raw reply.
        If Val(StrRes) <> 0 Then
            MsgBox(IIf(OpType = "Delete", "Record Deleted", "Record Saved"), MsgBoxStyle.Information, Me.Text)
            Init()
        ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
            MsgBox("Same Contract No Already Exists", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Function

    Private Sub FormContractMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
