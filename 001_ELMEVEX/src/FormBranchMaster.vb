' Maintains branch records of customer ledgers on one form. A branch is found through search help
' and shown read-only, then switched into add or edit mode from the toolbar or Alt shortcuts. Save
' sends it to the web service as a one-row XML dataset. OpType is the state every path shares: the
' toolbar handler sets it, Branch_Help refuses to search while it is New or Edit, and Save writes
' it into the row and uses it to pick the reply message. The customer and branch ids live in the
' Tag of their text boxes, so an emptied Tag makes the next save a new record.
Namespace ELMEVEX
Public Class FormBranchMaster
    ''' <summary>
    ''' Empty while browsing and set by the toolbar handler; ClearText empties it, and so does
    ''' Branch_Help after loading a record.
    ''' </summary>
    Dim OpType As String 'New, Edit, Delete
    Dim Talt As Integer

    Private Sub Init()
        ' ClearText disables every box, so the two search boxes can only be switched back on after
        ' it has run.
        ClearText()
        ' The customer and branch boxes stay enabled so a search text can be typed before Enter or F2.
        TextBoxCustomer.Enabled = True
        TextBoxBranchName.Enabled = True
        TextBoxCustomer.Focus()
    End Sub
    Private Sub ClearText()
        ' Emptying both Tags makes Val read 0 for the customer and branch ids, so validation asks
        ' for a ledger and a save would send Branch_Id 0.
        OpType = ""
        TextBoxCustomer.Text = "" : TextBoxCustomer.Tag = ""
        TextBoxBranchName.Text = "" : TextBoxBranchName.Tag = ""
        TextBoxBranchCode.Text = "" : TextBoxContactPerson.Text = "" : TextBoxAddress1.Text = "" : TextBoxAddress2.Text = ""
        TextBoxCity.Text = "" : TextBoxPhone.Text = "" : TextBoxStateCode.Text = "" : TextBoxDistance.Text = ""
        ToolbarWhenLoad(tbrGeneral)
        ' Button 9 is hidden, and the Alt handler fires only visible buttons, so the keyboard
        ' cannot reach it either.
        tbrGeneral.Buttons(9).Visible = False
        Enable_Disable_Controls(False)
    End Sub
    ''' <summary>
    ''' Switches all ten entry boxes together, the two search boxes included.
    ''' </summary>
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)
        For Each Box As TextBox In New TextBox() {TextBoxCustomer, TextBoxBranchName, TextBoxBranchCode, TextBoxContactPerson, TextBoxAddress1, _
                                                  TextBoxAddress2, TextBoxCity, TextBoxPhone, TextBoxStateCode, TextBoxDistance}
            Box.Enabled = Enable
        Next
    End Sub
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        ' The button's Tag string picks the action; the Alt shortcuts reach this same handler with
        ' a button taken from the toolbar.
        Select Case e.Button.Tag
            Case "Add"
                ' Add clears first, which also empties the Tags, so the saved row carries id 0.
                ClearText()
                Enable_Disable_Controls(True)
                OpType = "New"
                ToolbarWhenAdd(tbrGeneral)
                TextBoxCustomer.Focus()
            Case "Edit"
                ' Edit keeps the loaded record and its Tag ids, so Save sends the existing
                ' Branch_Id with OpType Edit.
                OpType = "Edit"
                Enable_Disable_Controls(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxBranchName.Focus()
            Case "Delete"
                ' Delete goes through Save, so the loaded branch must still pass the ledger and
                ' name checks before the request is sent.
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
            Case "Help"
                ' OpType is emptied first because Branch_Help does nothing while it is New or
                ' Edit.
                OpType = "" : Branch_Help()
        End Select
    End Sub

    Private Sub FormBranchMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub FormBranchMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Alt = False Then
            Talt = 0
            ' Without Alt, Enter is turned into Tab so focus moves on to the next field.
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
        ' F2 or Enter opens the customer search, using whatever has been typed as the search text.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Customer_Help()
    End Sub
    Private Sub TextBoxBranchName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBranchName.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Branch_Help()
    End Sub
    Private Function Validate_ToSave() As Boolean
        ' Only Customer_Help or Branch_Help set this Tag; an empty Tag reads as 0 and stops the
        ' save, and Exit Function leaves the result False.
        If Val(TextBoxCustomer.Tag) = 0 Then
            MsgBox("Please Select Ledger", MsgBoxStyle.Critical, Me.Text)
            If TextBoxCustomer.Enabled Then TextBoxCustomer.Focus()
            Exit Function
        End If
        If Trim(TextBoxBranchName.Text) = "" Then
            MsgBox("Please Enter the Branch Name ", MsgBoxStyle.Information, Me.Text)
            If TextBoxBranchName.Enabled Then TextBoxBranchName.Focus()
            Exit Function
        End If
        Return True
    End Function
    Private Function Save()
        ' A False result stops here, before the cursor changes or anything is sent.
        If Validate_ToSave() = False Then Exit Function
        Dim ds As New DataSet("ELMEVEX_BRANCH_MST")
        Dim dt As New DataTable("ELMEVEX_BRANCH_MST")
        Cursor = Cursors.AppStarting
        With dt
            ' These column names and types shape the XML handed to BranchSave, so renaming one
            ' changes what the service receives.
            .Columns.Add("Branch_Id", Type.GetType("System.Int64"))
            .Columns.Add("Customer_Id", Type.GetType("System.Int64"))
            .Columns.Add("Branch_Code", Type.GetType("System.Int64"))
            .Columns.Add("Branch_Name", Type.GetType("System.String"))
            .Columns.Add("Contact_Person", Type.GetType("System.String"))
            .Columns.Add("Address1", Type.GetType("System.String"))
            .Columns.Add("Address2", Type.GetType("System.String"))
            .Columns.Add("City", Type.GetType("System.String"))
            .Columns.Add("Phone", Type.GetType("System.String"))
            .Columns.Add("StateCode", Type.GetType("System.String"))
            .Columns.Add("Distance", Type.GetType("System.Double"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        Dim dr As DataRow = dt.NewRow
        ' The id is the search result's, kept in the branch box Tag; a new branch goes out with 0.
        dr("Branch_Id") = Val(TextBoxBranchName.Tag)
        dr("Customer_Id") = Val(TextBoxCustomer.Tag)
        ' Val keeps only the leading number, so a code typed as 12A goes out as 12, an empty box
        ' as 0, and a distance of "4.5 km" as 4.5.
        dr("Branch_Code") = Val(TextBoxBranchCode.Text)
        dr("Branch_Name") = Trim(TextBoxBranchName.Text)
        dr("Contact_Person") = Trim(TextBoxContactPerson.Text)
        dr("Address1") = Trim(TextBoxAddress1.Text)
        dr("Address2") = Trim(TextBoxAddress2.Text)
        dr("City") = Trim(TextBoxCity.Text)
        dr("Phone") = Trim(TextBoxPhone.Text)
        dr("StateCode") = Trim(TextBoxStateCode.Text)
        dr("Distance") = Val(TextBoxDistance.Text)
        dr("OpType") = OpType
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)

        Dim StrRes As String
        Dim wCode As New WovenServ.WovenService
        Try
            ' GetXMLDoc turns the dataset into the document the service takes; the reply comes
            ' back as a string and is read as a number below.
            StrRes = wCode.BranchSave(GetXMLDoc(ds))
            ' A blank reply becomes 1 and so counts as success.
            If Trim(StrRes) = "" Then StrRes = 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            ' The cursor is reset here because Exit Function skips the reset after the Try.
            Cursor = Cursors.Default
            Exit Function
        End Try
        Cursor = Cursors.Default
        If OpType = "New" Or OpType = "Edit" Then
            ' Val reads only a leading number: a reply of "27" counts as saved. A text reply gives
            ' 0 and falls to the 50001 check, and then to showing the reply itself.
            If Val(StrRes) <> 0 Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                Init()
            ElseIf InStr(StrRes, "50001", CompareMethod.Text) > 0 Then
                MsgBox("Same Branch Already Exists", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf Val(StrRes) > 0 Then
            MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
        Else
            MsgBox(Global_Delete_Transaction_Found_Message, MsgBoxStyle.Information, Me.Text)
        End If
    End Function

    Private Sub Customer_Help()
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Only customers whose Active is Y are offered; the typed text is the search text.
            Ret = clsSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCustomer.Text), " and tc.Active = 'Y'", "")
            If Ret.Ret = True Then
                TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                ' The id goes into the Tag, where validation and Save read it; if the search
                ' returns nothing, both text and Tag keep their earlier values.
                TextBoxCustomer.Tag = Val(Ret.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub Branch_Help()
        ' While adding or editing, Enter and F2 must not replace the typed text with a search result.
        If OpType = "New" Or OpType = "Edit" Then Exit Sub
        Dim clsSearch As New clsGblSearch
        Dim Ret As clsGblSearch.ELMEVEX_BranchType
        Dim ds As DataSet
        Try
            ' With a ledger chosen, only its branches are offered.
            Ret = clsSearch.ELMEVEX_BranchHelp(Trim(TextBoxBranchName.Text), IIf(Val(TextBoxCustomer.Tag) <> 0, " And TBM.Customer_Id = " & Val(TextBoxCustomer.Tag), ""))
            If Ret.Ret = True Then
                ' A hit replaces the customer as well, so the ledger shown matches the loaded
                ' branch.
                TextBoxBranchName.Tag = Val(Ret.Branch_Id)
                TextBoxBranchName.Text = Trim(Ret.Branch_Name)
                TextBoxCustomer.Tag = Val(Ret.Customer_Id)
                TextBoxCustomer.Text = Trim(Ret.Customer_Name)
                TextBoxContactPerson.Text = Trim(Ret.Contact_Person)
                TextBoxCity.Text = Trim(Ret.City)
                TextBoxPhone.Text = Trim(Ret.Phone)
                TextBoxStateCode.Text = Trim(Ret.StateCode)
                TextBoxDistance.Text = Val(Ret.Distance)
                ' The help does not carry the code and the address lines: they are read by the branch id.
                ds = ModMain.FillDatasetFromQuery("select isnull(Branch_Code,0) as Branch_Code,isnull(Address1,'') as Address1,isnull(Address2,'') as Address2 from ELMEVEX_BRANCH_MST where Branch_Id=@Branch_Id",
                    {New WovenServ.SqlParameter With {.ParameterName = "@Branch_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(Ret.Branch_Id)}})
                ' If no row comes back, the code and address boxes keep their earlier contents,
                ' since nothing here clears them.
                If Not ds Is Nothing AndAlso ds.Tables.Count <> 0 AndAlso ds.Tables(0).Rows.Count <> 0 Then
                    TextBoxBranchCode.Text = Val(ds.Tables(0).Rows(0)("Branch_Code"))
                    TextBoxAddress1.Text = Trim(ds.Tables(0).Rows(0)("Address1"))
                    TextBoxAddress2.Text = Trim(ds.Tables(0).Rows(0)("Address2"))
                End If
                ' The record is shown read-only with edit and delete offered, and OpType is
                ' emptied so a following search is not blocked.
                ToolbarWhenEditOrDelete(tbrGeneral)
                tbrGeneral.Buttons(9).Visible = False
                Enable_Disable_Controls(False)
                OpType = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub FormBranchMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close, whether from Exit, Escape or the window itself, passes its event args to
        ' Esc_FormClosing along with the form and its title.
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
End Class
End Namespace
